''' <summary>
''' The smart-home screen against the device stand-in.
''' </summary>
Public Class SmarthomeTests
    Implements IDisposable
    ''' <summary>
    ''' Holds the culture of the thread that builds the test, so Dispose can put it back after the
    ''' test.
    ''' </summary>
    Private ReadOnly Vorher As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    Public Sub New()
        CDrive.Neu()
        ' The program reads device numbers with a German decimal comma, on every thread.
        Globalization.CultureInfo.DefaultThreadCurrentCulture = New Globalization.CultureInfo("de-DE")
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.DefaultThreadCurrentCulture
        ' ReDim without Preserve drops the earlier contents, so every test starts from 36 empty
        ' slots, 0 to 35, and no slot set by another test remains.
        ReDim SmartHomeButtons(35)
        IstDemo = True
    End Sub

    ''' <summary>
    ''' Clearing DefaultThreadCurrentCulture stops new threads from taking de-DE. The test thread
    ''' gets back the culture saved in Vorher.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Globalization.CultureInfo.DefaultThreadCurrentCulture = Nothing
        Threading.Thread.CurrentThread.CurrentCulture = Vorher
    End Sub

    ''' <summary>
    ''' Marks slot i as active, with the label "Slot i" and the colour Orange. Kanal is 0 unless a
    ''' channel is given.
    ''' </summary>
    Private Shared Sub Slot(i As Integer, typ As Integer, ip As String, Optional kanal As Integer = 0)
        SmartHomeButtons(i).DeviceType = typ
        SmartHomeButtons(i).IP_HTTPURL = ip
        SmartHomeButtons(i).Kanal = kanal
        SmartHomeButtons(i).aktiv = True
        SmartHomeButtons(i).buttontext = "Slot " & i
        SmartHomeButtons(i).Buttonfarbe = "Orange"
    End Sub

    ''' <summary>
    ''' DoEvents runs the messages queued by Show before the caller asserts on the form.
    ''' </summary>
    Private Shared Function Zeige() As FRM_Smarthome
        Dim f As New FRM_Smarthome
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub Oeffnet_mit_Titel_und_blaettert()
        ' With Language 0 the page labels are English, as the asserts below expect.
        Global.GARBENIX.uno.My.Settings.Language = 0
        Global.GARBENIX.uno.My.Settings.SHTITLE1 = "Ground floor"
        ' Slot 8 is the first tile of page 2. Slot 1 sits on ButtonSH1 of page 1, so a page holds
        ' 7 slots, and 35 slots fill 5 pages.
        Slot(8, 1, "")
        Using f = Zeige()
            Assert.Equal("Ground floor", f.Label_Page.Text)
            ' The left arrow stays hidden on the first page and appears once the view has moved
            ' on.
            Assert.False(f.ButtonLinks.Visible)
            Assert.True(f.Timer_Smarthome.Enabled)
            Assert.Contains("DodgerBlue", f.ComboBoxBTNColor.Items.Cast(Of String))
            f.ButtonRechts.PerformClick()
            Assert.Equal("Smart Home - Page 2/5", f.Label_Page.Text)
            ' The tile text is the slot's buttontext, a line break and a space.
            Assert.Equal("Slot 8" & vbNewLine & " ", f.ButtonSH1.Text)
            Assert.True(f.ButtonLinks.Visible)
        End Using
        ' Settings outlive the test, so the page title is emptied again.
        Global.GARBENIX.uno.My.Settings.SHTITLE1 = ""
    End Sub

    <Fact>
    Public Sub Worker_liest_jedes_Geraet_und_Timer_zeigt_es()
        ' Each line of the script pairs a GET path with the reply body that the device at
        ' s.Adresse gives for it.
        Using s As New Geraet("get /rpc/Switch.GetStatus?id=1 {""id"":1,""output"":true,""apower"":-12.5,""temperature"":{""tC"":53.3,""tF"":127.9}}
get /report {""power"":40.2,""relay"":false,""temperature"":21.5}
get /meter/0 {""power"":5.5,""is_valid"":true}
get /relay/0 {""ison"":true}
get /rpc/Shelly.GetStatus?id=0 {""switch:0"":{""id"":0,""apower"":7.5,""voltage"":230.1}}
get /rpc/EM.GetStatus?id=0 {""id"":0,""total_act_power"":-1500.25}
get /aircon/get_sensor_info ret=OK,htemp=23.0,otemp=9.0
get /aircon/get_control_info ret=OK,pow=1,mode=3,stemp=22.0,f_rate=A,f_dir=0"), f = Zeige()
            ' Slots 1 to 6 hold device types 1, 2, 3, 6, 7 and 8, all at the same address. Slot 1
            ' uses channel 1, which is the id in the /rpc/Switch.GetStatus path.
            Slot(1, 1, s.Adresse, 1)
            SmartHomeButtons(1).TemperaturAvailable = True
            Slot(2, 2, s.Adresse)
            Slot(3, 3, s.Adresse)
            Slot(4, 6, s.Adresse)
            Slot(5, 7, s.Adresse)
            Slot(6, 8, s.Adresse)
            ' Nothing answers on loopback port 1, so this slot's read fails, and its ErrorCounter
            ' is expected to be 1 afterwards.
            Slot(7, 1, "127.0.0.1:1")
            f.BGW_Smarthome.RunWorkerAsync()
            WarteBis(Function() Not f.BGW_Smarthome.IsBusy)
            ' The tick is called directly, so the values read by the worker reach the tiles
            ' without waiting for the timer.
            f.Timer_Smarthome_Tick(Nothing, EventArgs.Empty)

            ' The device replies give -12.5, 40.2, 5.5, 7.5 and -1500.25, and the expected values
            ' are all positive. Type 8 shows 0 power.
            Assert.Equal({12.5, 40.2, 5.5, 7.5, 1500.25, 0}, SmartHomeButtons.Skip(1).Take(6).Select(Function(b) b.Smartmeter))
            ' Only slot 2 is off, because the /report reply says relay false.
            Assert.Equal({True, False, True, True, True, True}, SmartHomeButtons.Skip(1).Take(6).Select(Function(b) b.eingeschaltet))
            Assert.Equal(53.3, SmartHomeButtons(1).Temperatur)
            Assert.Equal(21.5, SmartHomeButtons(2).Temperatur)
            ' For the type 8 slot, htemp goes to Temperatur and otemp goes to Temperatur1.
            Assert.Equal({23.0, 9.0}, {SmartHomeButtons(6).Temperatur, SmartHomeButtons(6).Temperatur1})
            Assert.Equal(1, SmartHomeButtons(7).ErrorCounter)
            ' A tile that is on shows its Buttonfarbe, Orange. A tile that is off shows DarkGray.
            Assert.Equal(Color.Orange, f.ButtonSH1.BackColor)
            Assert.Equal(Color.DarkGray, f.ButtonSH2.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub Kacheln_schalten_oder_oeffnen_ihr_Ziel()
        ' The empty script still records every request path in s.Anfragen.
        Using s As New Geraet(""), f = Zeige()
            Slot(1, 1, s.Adresse)
            Slot(2, 2, s.Adresse)
            SmartHomeButtons(2).eingeschaltet = True
            Slot(3, 5, s.Adresse)
            Slot(4, 1, s.Adresse, 3)
            ' SchaltenVerboten keeps the click on ButtonSH4 from sending any request, so only
            ' three paths are expected below.
            SmartHomeButtons(4).SchaltenVerboten = True
            ' A type 0 slot holds a full URL, and a click requests that URL as it is.
            Slot(5, 0, "http://" & s.Adresse & "/alexa?routine=1")
            f.Timer_Smarthome_Tick(Nothing, EventArgs.Empty)

            f.ButtonSH1.PerformClick()
            f.ButtonSH2.PerformClick()
            f.ButtonSH4.PerformClick()
            f.ButtonSH5.PerformClick()
            ' Slot 1 was off and is switched on at channel 0. Slot 2 was on and is switched off.
            ' Slot 5 sends its own path.
            Assert.Equal({"/relay/0?turn=on", "/relay?state=0", "/alexa?routine=1"}, s.Anfragen)
            ' After the clicks the colours follow the new states: slot 1 is now on and slot 2 is
            ' now off.
            Assert.Equal(Color.Orange, f.ButtonSH1.BackColor)
            Assert.Equal(Color.DarkGray, f.ButtonSH2.BackColor)
            f.ButtonSH3.PerformClick()
            Assert.True(f.PictureBox_Webcam.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Editor_zeigt_testet_und_speichert_den_Slot()
        Using s As New Geraet("get /shelly {""id"":""shellyplus1-a8032ab1""}"), f = Zeige()
            Slot(3, 1, s.Adresse, 2)
            SmartHomeButtons(3).Name = "Bath"
            f.Timer_Smarthome_Tick(Nothing, EventArgs.Empty)
            ' A right-button press on tile 3 selects the slot that the Edit menu item then opens,
            ' as the "No. 3" title shows.
            Ausloesen(f.ButtonSH3, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
            f.EditButtonToolStripMenuItem.PerformClick()
            Application.DoEvents()

            Assert.True(f.Panel_Editbuttons.Visible)
            Assert.EndsWith("No. 3", f.Label_EditTitle.Text)
            Assert.Equal({s.Adresse, "2", "Bath"}, {f.TextboxBTN_IPHTTP.Text, f.ComboBoxDEVCHANNEL.Text, f.TextboxBTN_Name.Text})
            Assert.Equal(1, f.ComboBox_WebserverID.SelectedIndex)
            ' The catcher is in place while the test button runs. The message form then holds the
            ' raw /shelly reply.
            Using d As New DialogCatcher
                f.Button_ShellyTest.PerformClick()
            End Using
            Dim Meldung = Global.GARBENIX.uno.My.MyProject.Forms.FRM_Message
            Assert.Equal("{""id"":""shellyplus1-a8032ab1""}", Meldung.Label_Message.Text)

            ' Device type 0 hides the channel box and the Shelly test button.
            f.ComboBoxDEVTYPE.SelectedIndex = 0
            Assert.False(f.ComboBoxDEVCHANNEL.Visible)
            Assert.False(f.Button_ShellyTest.Visible)
            f.TextboxBTN_BIGText.Text = "Pump"
            f.ButtonTestAndSave.PerformClick()
            ' Reloading the slots shows that Test and Save stored the new text and type, and kept
            ' the name.
            LadeSmarthome()
            Assert.Equal({"Pump", "Bath"}, {SmartHomeButtons(3).buttontext, SmartHomeButtons(3).Name})
            Assert.Equal(0, SmartHomeButtons(3).DeviceType)
            Assert.StartsWith("Pump", f.ButtonPreview.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Daikin_Panel_zeigt_und_stellt_das_Geraet_der_Kachel()
        Using s As New Geraet("get /aircon/get_sensor_info ret=OK,htemp=23.0,otemp=9.0
get /aircon/get_control_info ret=OK,pow=1,mode=3,stemp=22.0,f_rate=A,f_dir=0
get /aircon/set_control_info ret=OK"), f = Zeige()
            ' Clicking a type 8 tile opens the Daikin panel for that slot's address.
            Slot(1, 8, s.Adresse)
            f.Timer_Smarthome_Tick(Nothing, EventArgs.Empty)

            f.ButtonSH1.PerformClick()
            Assert.True(f.Panel_DaikinSim.Visible)
            Assert.True(f.Timer1.Enabled)
            Assert.Contains(s.Adresse, f.Label_DaikinDeviceIP.Text)
            ' The control reply gives stemp 22 and mode 3, shown as "cooling". The sensor reply
            ' gives htemp 23 and otemp 9.
            Assert.Equal({"22°C", "23°C", "9°C", "cooling"}, {f.Label_GradeEingestellt.Text, f.Label_TempInside.Text, f.Label_TempOutside.Text, f.Label_Mode.Text})

            f.Button_Temp_Plus.PerformClick()
            f.Button_Mode_Dehumity.PerformClick()
            Ausloesen(f.Label_IO, "OnClick")
            Assert.Equal({"23°C", "dehumidify", ""}, {f.Label_GradeEingestellt.Text, f.Label_Mode.Text, f.TextBox_Display.Text})
            ' The plus button, the mode button and the on/off label each send one set_control_info
            ' request, three in all.
            Assert.Equal(3, s.Anfragen.Where(Function(a) a.StartsWith("/aircon/set_control_info")).Count)
            Assert.Equal(0, Global.GARBENIX.uno.My.Settings.dPower)

            ' Going back hides the panel and stops Timer1.
            Ausloesen(f.PictureBoxBackDaikin, "OnClick")
            Assert.False(f.Panel_DaikinSim.Visible)
            Assert.False(f.Timer1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Webcam_zeigt_das_Standbild()
        ' The user and password in the Snap path must match the ReoLink login set on the slot
        ' below.
        Using s As New Geraet("get /cgi-bin/api.cgi?cmd=Snap&channel=0&user=u&password=p @" & IO.Path.Combine(RepoRoot, "stubs", "devicesim", "snapshot.png")), f = Zeige()
            Slot(1, 5, s.Adresse)
            SmartHomeButtons(1).ReoLinkLogin = "u"
            SmartHomeButtons(1).ReoLinkPassword = "p"
            f.Timer_Smarthome_Tick(Nothing, EventArgs.Empty)

            f.ButtonSH1.PerformClick()
            ' The picture arrives after the click has returned, so the test waits until a
            ' 64-pixel-wide image is shown.
            WarteBis(Function() f.PictureBox_Webcam.Image IsNot Nothing AndAlso f.PictureBox_Webcam.Image.Width = 64)
            Assert.Equal(Color.Orange.ToArgb, CType(f.PictureBox_Webcam.Image, Bitmap).GetPixel(0, 0).ToArgb)
            ' A click on the picture hides it again.
            Ausloesen(f.PictureBox_Webcam, "OnClick")
            Assert.False(f.PictureBox_Webcam.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Webserver_veroeffentlicht_markierte_Temperaturen()
        Using s As New Geraet("get /report {""power"":0,""relay"":true,""temperature"":21.5}"), f = Zeige()
            Slot(1, 2, s.Adresse)
            SmartHomeButtons(1).Name = "Living room"
            ' Both slots read 21.5 °C, but only the slot marked TemperaturAvailable is published,
            ' so "Cellar" must not appear.
            SmartHomeButtons(1).TemperaturAvailable = True
            Slot(2, 2, s.Adresse)
            SmartHomeButtons(2).Name = "Cellar"
            f.BGW_Smarthome.RunWorkerAsync()
            WarteBis(Function() Not f.BGW_Smarthome.IsBusy)

            Dim json = ErstelleJSONFuerWebserver()
            ' The marked slot's name goes under TemperatureLabel1 and its value under
            ' Temperature_1.
            Assert.Contains("""TemperatureLabel1"":""Living room""", json)
            Assert.Contains("""Temperature_1"":21.5", json)
            Assert.DoesNotContain("Cellar", json)
        End Using
    End Sub

    <Fact>
    Public Sub Zurueck_schliesst_den_Bildschirm()
        Dim f = Zeige()
        ' A click on the title closes the screen, and the form ends disposed.
        Ausloesen(f.Label_Titel, "OnClick")
        Assert.True(f.IsDisposed)
    End Sub
End Class
