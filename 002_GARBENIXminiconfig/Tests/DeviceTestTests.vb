''' <summary>
''' Runs the config form's device test buttons, first against a local device built from
''' request-and-answer lines and then against a loopback port expected to have no listener. The
''' checks read the results from captured dialogs and from a status label. The constructor gives
''' each test a fresh folder. Geraete puts one address into every device field and picks a type for
''' each device. AlleTesten clicks each menu button before its test button, so the indices in
''' DialogCatcher.Texts follow the click order: balcony, then client, then surplus, while the
''' temperature result goes to Label_Status1.
''' </summary>
Public Class DeviceTestTests

    ''' <summary>
    ''' With a fresh folder and cleared config, no tempconfig.dat left by another test can prefill
    ''' the fields.
    ''' </summary>
    Public Sub New()
        MiniOrdner.Neu()
    End Sub

    Private Function Geraete(adresse As String) As FRM_Hauptform
        Dim form As New FRM_Hauptform
        form.Show()
        form.TextBox_IP_Balkon.Text = adresse
        form.ComboBox_BalkonyType.Text = "0 Shelly Pro 4 PM / Shelly Plus Plug S"
        form.TextBox_IP_Balkon2.Text = adresse
        form.ComboBox_BalkonyType2.Text = "1 Shelly Plug S"
        form.TextBox_ServerIP.Text = adresse
        form.ComboBox_ServerType.Text = "0 GARBENIX.mini Huawei (webserver)"
        form.TextBox_SureplusIP.Text = adresse
        form.ComboBox_SureplusType.Text = "2 go-e charger"
        form.TextBox_IP1.Text = adresse
        Return form
    End Function

    Private Sub AlleTesten(form As FRM_Hauptform)
        form.Button_MenueBalkony.PerformClick()
        form.Button_TestBalcony.PerformClick()
        form.Button_Client.PerformClick()
        form.Button_TestClient.PerformClick()
        form.Button_Surplus.PerformClick()
        form.Button_SP_Test.PerformClick()
        form.Button_Temperatures.PerformClick()
        form.Button_TestTemperatur.PerformClick()
    End Sub

    <Fact>
    Public Sub PingTestsFindInvertersOnLoopback()
        Dim form As New FRM_Hauptform
        form.Show()
        ' The address of the inverter dongle is entered as four parts.
        form.TextBox_IPPart1.Text = "127" : form.TextBox_IPPart2.Text = "0" : form.TextBox_IPPart3.Text = "0" : form.TextBox_IPPart4.Text = "1"
        form.TextBox_FroniusIP.Text = "127.0.0.1"
        Using d As New DialogCatcher
            form.Button_TestHuawei.PerformClick()
            form.Button_TestFronius.PerformClick()
            Assert.Equal({"Dongle (IP) pinged successfully!", "Fronius inverter (IP) pinged successfully!"}, d.Texts)
        End Using
        form.Close()
    End Sub

    <Fact>
    Public Sub HttpTestsShowWhatTheDevicesAnswered()
        Using s As New Geraet("get /rpc/Switch.GetStatus?id=0 {""apower"":-150.5}
get /meter/0 {""power"":42}
get /all {""DCPower"":3210}
get /api/status?filter=amp,psm,frc,fna,modelStatus,car,err {""amp"":16}
get /report {""temperature"":21.5}"), d As New DialogCatcher
            Dim form = Geraete(s.Adresse)
            AlleTesten(form)
            ' The switch answers -150.5 and the dialog shows 150.5 W; FormatNumber makes the
            ' expected text use the current culture's separators.
            Assert.Contains(FormatNumber(150.5, 2) & " W", d.Texts(0))
            Assert.Contains(FormatNumber(42, 2) & " W", d.Texts(0))
            Assert.Contains("{""DCPower"":3210}", d.Texts(1))
            Assert.Contains("{""amp"":16}", d.Texts(2))
            ' The temperature test writes into the label rather than a dialog, with the degree
            ' sign ChrW(176).
            Assert.Equal(FormatNumber(21.5, 2) & " " & ChrW(176) & "C", form.Label_Status1.Text)
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub HttpTestsWithNothingListeningShowTheError()
        Using d As New DialogCatcher
            ' Each test still writes its own error into its own dialog, in the same order as
            ' above.
            Dim form = Geraete("127.0.0.1:" & FreierPort())
            AlleTesten(form)
            Assert.Contains("Connection Error Switch 1", d.Texts(0))
            Assert.StartsWith("ERROR", d.Texts(1))
            Assert.StartsWith("ERROR", d.Texts(2))
            Assert.Equal("Error", form.Label_Status1.Text)
            form.Close()
        End Using
    End Sub
End Class
