Imports System.IO
Imports System.Threading
Imports UnoMy = GARBENIX.uno.My

Public Class StatusTests

    Public Sub New()
        CDrive.Neu()
        ' Installs a Windows Forms synchronization context on the test thread before the forms are
        ' made.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        IstDemo = True
        UnoMy.Settings.Language = 0
    End Sub

    <Fact>
    Public Sub StatusScreenShowsStatisticsAndTrial()
        ' 45 seconds over 30 Modbus cycles gives 1.5 seconds per sync, the value checked below.
        ModbusSekundenGesamt = 45 : ModbusCounter = 30 : ModbusCommErrors = 3 : GlobalBatStand = 80
        Dim f As New FRM_Status
        f.Show()
        Assert.Equal(FormatNumber(1.5, 1) & " seconds", f.Label_ModbusSynctime.Text)
        Assert.Equal("3", f.Label_MBCOMM_Errors.Text)
        Assert.Equal("80%", f.Label_Batteriestand.Text)
        Assert.StartsWith("TRIAL / ", f.Label_License.Text)
        Assert.True(f.LabelFactoryReset.Visible)
        f.Close()
    End Sub

    <Fact>
    Public Sub WrongLicenceCodeKeepsDemo()
        ' With an empty stored code, the code entered through the prompt is judged wrong, and demo
        ' mode stays on.
        UnoMy.Settings.License = ""
        Dim f As New FRM_Status
        f.Show()
        Using d As New DialogCatcher(DialogResult.OK)
            ' A left press on the licence label opens the code prompt, which the catcher answers
            ' with OK.
            Ausloesen(f.Label_LizenzcodeKlickbar, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        End Using
        Assert.True(IstDemo)
        Assert.Equal("The license code is wrong.", UnoMy.MyProject.Forms.FRM_Message.Label_Message.Text)
        Assert.StartsWith("TRIAL / ", f.Label_License.Text)
        UnoMy.Settings.License = ""
        f.Close()
    End Sub

    <Fact>
    Public Sub StandbySwitchesMonitorOffAndCloses()
        Dim f As New FRM_Status
        f.Show()
        f.ButtonSTANDBY.PerformClick()
        ' Standby leaves the status screen hidden.
        Assert.False(f.Visible)
    End Sub

    <Fact>
    Public Sub LogViewerListsLogsAndSavesConfigForLoadConfig()
        ' The new config file lists ahead of the event log in the viewer.
        ErstelleNeueConfigDatei()
        File.WriteAllText(CDrive.Datei("2025_1_EventLog.txt"), "01.01.2025 | new logfile")
        Dim f As New FRM_Logfile
        f.Show()
        Assert.Equal({"uno_config.txt", "2025_1_EventLog.txt"}, f.ListBox1.Items.Cast(Of String))
        Assert.Equal("01.01.2025 | new logfile", f.RichTextBox1.Text.Trim)
        f.ListBox1.SelectedIndex = 0
        f.RichTextBox1.Text = f.RichTextBox1.Text.Replace("//SCREENSHOTEMAIL=", "SCREENSHOTEMAIL=")
        f.ButtonSaveLog.PerformClick()
        UnoMy.Settings.ScreenShotEmail = ""
        LoadConfig()
        Assert.Equal("yourmail@mail.com", UnoMy.Settings.ScreenShotEmail)
        UnoMy.Settings.ScreenShotEmail = ""
        f.Close()
    End Sub

    <Fact>
    Public Sub DeviceSearchListsLoopbackHosts()
        ' No workers: the search lays the list and reads the ARP table, then the worker of host 1
        ' runs here. Its name comes from /etc/hosts, so no name server is asked.
        DeviceListWorkers.Clear()
        StarteIPSuche("127.0.0.1", False)
        ' The argument 1 is the host number whose worker runs here on the test thread.
        DeviceListWorkers_DoWork(Nothing, New ComponentModel.DoWorkEventArgs(1))
        Dim f = UnoMy.MyProject.Forms.FRM_DeviceExplorer
        f.Show()
        f.DevicelistAktualisieren(1)
        Dim zeile = f.ListView_Devices.Items(0).SubItems
        Assert.Equal({"127.0.0.1", "localhost"}, {zeile(0).Text, zeile(1).Text})
        Assert.StartsWith("Reply: ", zeile(3).Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ScreenshotIsSavedButNotMailedInDemo()
        ErstelleNeueConfigDatei()
        UnoMy.Settings.ScreenShotEmail = "me@example.com"
        Dim f As New FRM_Logfile
        f.Show()
        ' In demo mode the screenshot is written to screenshots/Logfile.jpg, but the message says
        ' it was not sent.
        f.SendScreenshotToXxxyourmailcomToolStripMenuItem.PerformClick()
        Assert.True(File.Exists(CDrive.Datei("screenshots/Logfile.jpg")))
        Assert.Contains("not sent to me@example.com (Trial Version)", UnoMy.MyProject.Forms.FRM_Message.Label_Message.Text)
        UnoMy.Settings.ScreenShotEmail = ""
        f.Close()
    End Sub

    <Fact>
    Public Sub UnreachableUpdateServerLeavesProgramRunning()
        ' The version file is expected to be gone after a failed check, and no dialog is shown.
        File.WriteAllText(CDrive.Datei("BOPVUNOversion.txt"), "old")
        Dim vorher = Net.WebRequest.DefaultWebProxy
        ' A proxy on a closed loopback port: the update host is never looked up.
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:9")
        Using d As New DialogCatcher
            PruefeAufUpdate()
            Assert.Empty(d.Texts)
        End Using
        ' The proxy is global to the process, so it is put back before the asserts.
        Net.WebRequest.DefaultWebProxy = vorher
        Assert.False(UpdateIstVerfuegbar)
        Assert.False(File.Exists(CDrive.Datei("BOPVUNOversion.txt")))
    End Sub
End Class
