<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FRM_Smarthome
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The editor's preview tile. Its Tag holds the slot number that the tick handler passes to
    ''' ShowSmartHomePreviewButton, and the paint handler tells it apart from the seven page tiles
    ''' by the AccessibleName "PREVIEW".
    ''' </summary>
    Friend WithEvents ButtonPreview As Button
    Friend WithEvents LabelForURLButtonsOnly As Label
    Friend WithEvents ContextMenuStrip_Screenshots As ContextMenuStrip
    ''' <summary>
    ''' The load handler sets both the text and the Enabled state of this item from
    ''' My.Settings.ScreenShotEmail.
    ''' </summary>
    Friend WithEvents SendScreenshotToXxxyourmailcomToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PictureBox_UnoLogo As PictureBox
    Friend WithEvents PictureBox_Webcam As PictureBox
    ''' <summary>
    ''' Each tick starts BGW_Video if it is idle and copies the latest frame of the active camera
    ''' into the webcam picture box.
    ''' </summary>
    Friend WithEvents Timer_Video As Timer
    Friend WithEvents Button_ShellyTest As Button
    Friend WithEvents Panel_DaikinSim As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PictureBoxBackDaikin As PictureBox
    Friend WithEvents Label1_TitelDaikin As Label
    Friend WithEvents Label_Mode As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Label_TempInside As Label
    Friend WithEvents Label_TempOutside As Label
    Friend WithEvents Label_GradeEingestellt As Label
    Friend WithEvents Label_DaikinDeviceIP As Label
    Friend WithEvents Button_SwingMode_Both As Button
    Friend WithEvents Button_SwingMode_Horizont As Button
    Friend WithEvents Button_SwingMode_Vert As Button
    Friend WithEvents Button_SwingMode_No As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Button_Fan_Silent As Button
    Friend WithEvents Button_Fan_Auto As Button
    Friend WithEvents Button_Fan_SpeedMinus As Button
    Friend WithEvents Button_Fan_SpeedPlus As Button
    Friend WithEvents Button_Temp_Minus As Button
    Friend WithEvents Button_Temp_Plus As Button
    Friend WithEvents Button_Mode_Auto As Button
    Friend WithEvents Button_Mode_Fan As Button
    Friend WithEvents Button_Mode_Hot As Button
    Friend WithEvents Button_Mode_Cold As Button
    Friend WithEvents Button_Mode_Dehumity As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label_IO As Label
    Friend WithEvents PictureBox_IO As PictureBox
    Friend WithEvents Panel_DaikinDisplay As Panel
    Friend WithEvents TextBox_Display As TextBox
    ''' <summary>
    ''' Drives the Daikin panel. It is enabled when a Daikin SIM tile is clicked and disabled again
    ''' when the form closes.
    ''' </summary>
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Panel_IO As Panel

    ''' <summary>
    ''' Current page of smart-home buttons, starting at 1 rather than 0.
    ''' </summary>
    Dim SmartHomeButtonsPage As Integer = 1
    ''' <summary>
    ''' Both flags are required: ReportProgress and CancelAsync throw InvalidOperationException when
    ''' their flag is False. WithEvents lets the DoWork, ProgressChanged and RunWorkerCompleted
    ''' handlers bind through Handles clauses. When the worker is started from the UI thread,
    ''' ProgressChanged and RunWorkerCompleted are raised back on the UI thread, so only those
    ''' handlers may touch controls.
    ''' </summary>
    Public WithEvents BGW_Smarthome As New System.ComponentModel.BackgroundWorker With {
       .WorkerReportsProgress = True,
       .WorkerSupportsCancellation = True
    }

    ''' <summary>
    ''' Field initializers, including the worker above and the page number, run before this body.
    ''' InitializeComponent must run before any control field is read, or those fields are still
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The form takes the main form's Left and Top, so it opens exactly over it. Every listed
    ''' button and input field is rounded before the first page of tiles is drawn.
    ''' </summary>
    Private Sub FRM_Smarthome_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetSprache()
        Me.Left = Hauptform.Left
        Me.Top = Hauptform.Top
        For Each Knopf As Button In {ButtonSH1, ButtonSH2, ButtonSH3, ButtonSH4, ButtonSH5, ButtonSH6, ButtonSH7, ButtonPreview, ButtonLinks, ButtonRechts, ButtonSave, ButtonTestAndSave, Button_ShellyTest}
            Hauptform.RoundButton(Knopf, " ", " ")
        Next
        For Each Feld As Control In {TextboxBTN_IPHTTP, TextboxBTN_Name, TextboxBTN_SmallText, TextboxBTN_BIGText, ComboBoxDEVTYPE, ComboBoxDEVCHANNEL, ComboBoxDEVICON, ComboBoxBTNColor, ComboBox_WebserverID}
            Hauptform.RoundTextBoxen(Feld)
        Next
        ZeigeFarbenInCombo()
        ShowSmartHomeButtons()
        ' The refresh timer starts only after the first page has been drawn synchronously, so the
        ' form never shows an empty page while waiting for the first tick.
        Timer_Smarthome.Enabled = True

        ' With no address configured, the item is disabled so Screenshot cannot run from this
        ' menu. Otherwise the item's text shows the address that will be used.
        If My.Settings.ScreenShotEmail = "" Then
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Enabled = False
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to (not defined in config_uno.txt)"
        Else
            SendScreenshotToXxxyourmailcomToolStripMenuItem.Text = "Send Screenshot to " + My.Settings.ScreenShotEmail
        End If
    End Sub

    ''' <summary>
    ''' All three timers are stopped so that none of their Tick handlers runs against the form while
    ''' it closes.
    ''' </summary>
    Private Sub FRM_Smarthome_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Timer_Smarthome.Enabled = False
        Timer_Video.Enabled = False
        Timer1.Enabled = False
    End Sub

    Private Sub Panel_Back_Click(sender As Object, e As EventArgs) Handles PictureBox_Back.Click, Label_Titel.Click, Panel_Back.Click
        Me.Close()
    End Sub

    Private Sub SendScreenshotToXxxyourmailcomToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendScreenshotToXxxyourmailcomToolStripMenuItem.Click
        Screenshot(Me)
    End Sub

    Private Sub Ohne_Aktion(sender As Object, e As EventArgs) Handles Panel_Back.Paint, Panel1.Paint, PictureBox_Webcam.Paint, ComboBoxDEVCHANNEL.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Runs on a worker thread: reads the devices into SmartHomeButtons and the web server's
    ''' temperature lists, and touches no control.
    ''' </summary>
    Private Sub BGW_Smarthome_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGW_Smarthome.DoWork
        ' Slots 1 through 35 are read on every run. For an active slot with a temperature, the web
        ' server gets its name and value. Otherwise only the label is emptied, and the previous
        ' temperature entry stays in the array.
        For i As Integer = 1 To 35
            If SmartHomeButtons(i).aktiv Then LeseSmartHomeDatenAusSwitches(i)
            If SmartHomeButtons(i).aktiv And SmartHomeButtons(i).TemperaturAvailable Then
                Webserver_Templabels(i) = SmartHomeButtons(i).Name
                Webserver_Temperatures(i) = SmartHomeButtons(i).Temperatur
            Else
                Webserver_Templabels(i) = ""
            End If
        Next
    End Sub

    ''' <summary>
    ''' Redraws the current page and, while the editor panel is open, the preview. Invalidate then
    ''' forces ButtonSH_Paint to run for each tile, so temperature and power values are drawn from
    ''' the latest data.
    ''' </summary>
    Public Sub Timer_Smarthome_Tick(sender As Object, e As EventArgs) Handles Timer_Smarthome.Tick
        ShowSmartHomeButtons()
        If Panel_Editbuttons.Visible Then ShowSmartHomePreviewButton(ButtonPreview.Tag)
        For Each Kachel As Button In {ButtonSH1, ButtonSH2, ButtonSH3, ButtonSH4, ButtonSH5, ButtonSH6, ButtonSH7, ButtonPreview}
            Kachel.Invalidate()
        Next
    End Sub

    Private Sub ButtonLinks_Click(sender As Object, e As EventArgs) Handles ButtonLinks.Click, ButtonRechts.Click
        TouchBeep()
        ' Left lowers and right raises the 1-based page by one. The tick handler then redraws the
        ' tiles for the new page.
        If sender Is ButtonLinks Then SmartHomeButtonsPage -= 1 Else SmartHomeButtonsPage += 1
        Timer_Smarthome_Tick(sender, e)
    End Sub

    ''' <summary>
    ''' A tile switches its device; URL, webcam and Daikin SIM tiles open their target instead.
    ''' </summary>
    Private Sub ButtonSH_Click(sender As Object, e As EventArgs) Handles ButtonSH1.Click, ButtonSH2.Click, ButtonSH3.Click, ButtonSH4.Click, ButtonSH5.Click, ButtonSH6.Click, ButtonSH7.Click, ButtonPreview.Click
        TouchBeep()
        ' The Tag of each tile holds its slot number, which is converted from Object to Integer
        ' here.
        Dim Index As Integer = DirectCast(sender, Button).Tag
        If SmartHomeButtons(Index).aktiv = False Then Exit Sub
        ' DeviceType picks the action. Type 0 sends a GET to the stored URL with a second argument
        ' of 1000. Type 5 enlarges the webcam view. Type 8 opens the Daikin panel. Every other
        ' type toggles the switch.
        Select Case SmartHomeButtons(Index).DeviceType
            Case 0
                BODownloadGETJSON(SmartHomeButtons(Index).IP_HTTPURL, 1000)
            Case 5
                ' AktivesVideo selects which oImg entry Timer_Video_Tick keeps copying into the
                ' enlarged view.
                AktivesVideo = Index
                PictureBox_Webcam.Image = oImg(Index)
                PictureBox_Webcam.SetBounds(36, 87, 1211, 563)
                PictureBox_Webcam.Visible = True
                PictureBox_Webcam.BringToFront()
            Case 8
                My.Settings.dIP = SmartHomeButtons(Index).IP_HTTPURL
                Label_DaikinDeviceIP.Text = "Device IP: " & My.Settings.dIP
                Panel_DaikinSim.Location = New Point(5, 5)
                Panel_DaikinSim.Visible = True
                Panel_DaikinSim.BringToFront()
                ' Calling the tick handler directly fills the Daikin display at once, instead of
                ' waiting for the first timer interval.
                Timer1_Tick(sender, e)
                Timer1.Enabled = True
            Case Else
                ' Tiles flagged SchaltenVerboten ignore clicks. For example, a slot that is off
                ' (eingeschaltet False) sends SchalteSwitch(Index, True) and is then stored as on,
                ' so the repaint below shows the new state before the next device read.
                If SmartHomeButtons(Index).SchaltenVerboten Then Exit Sub
                Dim Einschalten As Boolean = Not SmartHomeButtons(Index).eingeschaltet
                SchalteSwitch(Index, Einschalten)
                SmartHomeButtons(Index).eingeschaltet = Einschalten
        End Select
        Timer_Smarthome_Tick(sender, e)
    End Sub

    Private Sub ButtonDruecken(sender As Object, e As MouseEventArgs) Handles ButtonSH1.MouseDown, ButtonSH2.MouseDown, ButtonSH3.MouseDown, ButtonSH4.MouseDown, ButtonSH5.MouseDown, ButtonSH6.MouseDown, ButtonSH7.MouseDown, ButtonPreview.MouseDown, ButtonSave.MouseDown, ButtonTestAndSave.MouseDown, Button_ShellyTest.MouseDown
        ' Saving the slot number lets the context menu that opens from this tile know which slot
        ' it acts on.
        Dim Knopf As Button = DirectCast(sender, Button)
        ' Only the tiles and the preview carry the edit menu and a slot number in Tag.
        If Knopf.ContextMenuStrip IsNot Nothing Then LastButtonTag = Knopf.Tag
        ' Darkens the pressed button. The mouse-up handler restores the colour.
        Knopf.BackColor = Color.DarkSlateGray
    End Sub

    Private Sub ButtonLoslassen(sender As Object, e As MouseEventArgs) Handles ButtonSH1.MouseUp, ButtonSH2.MouseUp, ButtonSH3.MouseUp, ButtonSH4.MouseUp, ButtonSH5.MouseUp, ButtonSH6.MouseUp, ButtonSH7.MouseUp, ButtonPreview.MouseUp, ButtonSave.MouseUp, ButtonTestAndSave.MouseUp, Button_ShellyTest.MouseUp
        ' These colours must match the designer. Click comes before MouseUp, so the tiles and the
        ' preview take their colour from the new state again.
        Button_ShellyTest.BackColor = Color.Orange
        ' The three command buttons get fixed colours back. The tiles take their colour again
        ' through the tick handler below.
        ButtonTestAndSave.BackColor = Color.DodgerBlue
        ButtonSave.BackColor = Color.MediumSeaGreen
        Timer_Smarthome_Tick(sender, e)
    End Sub

    ''' <summary>
    ''' Tiles and preview show icon, small text, temperature and power of their slot; the preview
    ''' takes its icon from the editor.
    ''' </summary>
    Private Sub ButtonSH_Paint(sender As Object, e As PaintEventArgs) Handles ButtonSH1.Paint, ButtonSH2.Paint, ButtonSH3.Paint, ButtonSH4.Paint, ButtonSH5.Paint, ButtonSH6.Paint, ButtonSH7.Paint, ButtonPreview.Paint, ButtonSave.Paint, ButtonTestAndSave.Paint, Button_ShellyTest.Paint
        ' Any exception while painting ends the drawing silently, leaving whatever was already
        ' painted.
        Dim Knopf As Button = DirectCast(sender, Button)
        Try
            Hauptform.FarbVerlauf(Knopf, e)
            ' The Save, Test-and-Save and Shelly test buttons have no context menu, so they get
            ' only the gradient and none of the slot data.
            If Knopf.ContextMenuStrip Is Nothing Then Exit Sub
            With SmartHomeButtons(Knopf.Tag)
                If .aktiv = False Then Exit Sub
                Dim Rechts As New StringFormat With {.Alignment = StringAlignment.Far}
                ' GetObject returns Nothing when no resource has that name, hence the check.
                ' Concatenating with "" turns a Nothing icon name into a String before the lookup.
                ' The Using block disposes the image after it is drawn.
                Using Symbol As Image = My.Resources.ResourceManager.GetObject(If(Knopf.AccessibleName = "PREVIEW", ComboBoxDEVICON.Text, .Buttonicon) & "")
                    If Symbol IsNot Nothing Then e.Graphics.DrawImage(Symbol, 20, Knopf.Height - 90, 70, 70)
                End Using
                ' The small text is always drawn at the fixed point (20, 130), whatever the size
                ' of the tile.
                e.Graphics.DrawString(.buttonSubtext, New Font(Knopf.Font.Name, 14), Brushes.White, 20, 130)
                ' The temperature is right-aligned in a box that ends 20 px before the right edge.
                ' For a tile 200 px high, the box starts at y 75 and is 55 px tall. A value of
                ' 21.46 shows as "21.5 °C" (decimal sign per culture), in 28 pt if TempperaturBig,
                ' otherwise 16 pt.
                If .TemperaturAvailable Then e.Graphics.DrawString(FormatNumber(.Temperatur, 1) & " °C", New Font(Knopf.Font.Name, If(.TempperaturBig, 28, 16), FontStyle.Bold), Brushes.White, New RectangleF(0, Knopf.Height - 125, Knopf.Width - 20, 55), Rechts)
                ' Power is rounded to whole watts and drawn in the box below the temperature. For
                ' a 200 px tile, that box starts at y 135.
                If .SmartmeterAvailable Then e.Graphics.DrawString(FormatNumber(.Smartmeter, 0) & " W", New Font(Knopf.Font.Name, If(.SmartmeterBig, 28, 16), FontStyle.Bold), Brushes.White, New RectangleF(0, Knopf.Height - 65, Knopf.Width - 20, 55), Rechts)
            End With
        Catch
        End Try
    End Sub

    Private Sub Timer_Video_Tick(sender As Object, e As EventArgs) Handles Timer_Video.Tick
        ' RunWorkerAsync throws while the worker is busy, so a new run starts only when the last
        ' one has finished, and only while the form is visible.
        If Me.Visible And BGW_Video.IsBusy = False Then BGW_Video.RunWorkerAsync()
        ' Copying the frame on every tick is what makes the enlarged view behave like video.
        If PictureBox_Webcam.Visible Then PictureBox_Webcam.Image = oImg(AktivesVideo)
    End Sub

    Private Sub PictureBox_Webcam_Click(sender As Object, e As EventArgs) Handles PictureBox_Webcam.Click
        ' A click anywhere on the enlarged picture closes it and returns to the tiles.
        TouchBeep()
        PictureBox_Webcam.Visible = False
    End Sub
End Class
