''' <summary>
''' The settings screen and the screens it opens, driven through their controls.
''' </summary>
Public Class SettingsTests
    ''' <summary>
    ''' My.Settings returns this same MySettings.Default object, so changes made here are seen by
    ''' the forms under test.
    ''' </summary>
    Private ReadOnly S As Global.GARBENIX.uno.My.MySettings = Global.GARBENIX.uno.My.MySettings.Default

    Public Sub New()
        CDrive.Neu()
        ' As Main sets it; the program parses its dates in this culture.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        ' Demo mode, with the reader loop not stopped and German as language 0.
        IstDemo = True
        StopModbus = False
        S.Language = 0
        S.Datenquelle = 0
        S.BatteryAvailable = True
        S.SmartmeterAvailable = True
        S.ScreenShotEmail = ""
    End Sub

    ''' <summary>The text of the last MsgboxOwn; its labels sit in a panel that DialogCatcher does not read.</summary>
    Private Shared Function Meldung() As String
        ' FRM_Message is the default instance, so this returns the last text written there, even
        ' if the message window has been closed.
        Return Global.GARBENIX.uno.My.MyProject.Forms.FRM_Message.Label_Message.Text
    End Function

    Private Function Zeige() As FRM_Settings
        ' A new FRM_Settings per call rather than the default instance; DoEvents lets its load
        ' code fill the controls first.
        Dim f As New FRM_Settings
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub OpensFilledFromSettingsInGermanSwitchesToEnglishAndClosesByBack()
        S.Language = 1
        S.Datenquelle = 5
        S.InverterName1 = "Dach"
        S.BalconyDevice2 = 3
        Dim f = Zeige()
        Assert.Equal("Einstellungen", f.Label_Titel.Text)
        Assert.Equal(5, f.ComboBoxDATASOURCE.SelectedIndex)
        Assert.Equal(5, S.Datenquelle)
        Assert.Equal("Dach", f.TextBoxINVName1.Text)
        Assert.Equal(3, f.ComboBoxBALCONYDevice2.SelectedIndex)
        f.ComboBox_Sprache.SelectedIndex = 0
        ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, so the handler is
        ' raised directly, as a user's choice would do.
        Ausloesen(f.ComboBox_Sprache, "OnSelectionChangeCommitted")
        Assert.Equal("Settings", f.Label_Titel.Text)
        Assert.Equal(0, S.Language)
        ' The timer is switched off before closing, so the assertion below shows that leaving the
        ' settings switches it on.
        Global.GARBENIX.uno.My.MyProject.Forms.Hauptform.Timer_SpracheNachSettings.Enabled = False
        Ausloesen(f.Panel_Back, "OnClick")
        Assert.True(f.IsDisposed)
        Assert.True(Global.GARBENIX.uno.My.MyProject.Forms.Hauptform.Timer_SpracheNachSettings.Enabled)
    End Sub

    <Fact>
    Public Sub ChoosingUniversalModbusShowsItsFieldsAndTheFormGoesIntoTheSettings()
        Dim f = Zeige()
        Assert.False(f.TextBoxINVIP1.Visible)
        ' Choosing a data source writes it to the settings at once and shows the fields for three
        ' inverters.
        f.ComboBoxDATASOURCE.SelectedIndex = 4
        Assert.Equal(4, S.Datenquelle)
        Assert.True(f.Button_ModbusConfig.Visible)
        Assert.True(f.TextBoxINVIP3.Visible And f.NumericUpDownMB3.Visible)
        Assert.False(f.NumericUpDownString1.Visible)
        f.ComboBoxDATASOURCE.SelectedIndex = 2
        f.Button_Use.PerformClick()
        Assert.False(f.Button_ModbusConfig.Visible Or f.NumericUpDownMB1.Visible)
        f.TextBoxINVIP2.Text = "127.0.0.2"
        f.TextBoxTITLE.Text = "Mein PV"
        ' Saving takes the text boxes into the settings, here the second inverter's address and
        ' the title.
        f.SpeichereDatenAusForm()
        Assert.Equal("127.0.0.2", S.InverterIP2)
        Assert.Equal("Mein PV", S.GARBENIXTitle)
        Assert.Equal(2, S.Datenquelle)
        f.Close()
    End Sub

    <Fact>
    Public Sub NoSmartmeterHidesTheBatteryAndOffersTheP1Meter()
        S.Datenquelle = 1
        S.P1Active = False
        Dim f = Zeige()
        Assert.True(f.NumericUpDownSMPLUSBATTModbusID.Visible)
        ' Clicking turns the smart meter off, which also unchecks the battery and hides its
        ' capacity field.
        Ausloesen(f.CheckBoxSMARTMETERAVAILABLE, "OnClick")
        Assert.False(S.SmartmeterAvailable)
        Assert.False(f.CheckBoxBATTERYAVAILABLE.Checked Or f.NumericUpDownBATTCAPACITY.Visible)
        f.Button_P1.PerformClick()
        Assert.True(f.PanelP1.Visible)
        f.Button_P1Enable.PerformClick()
        Assert.True(S.P1Active)
        Assert.False(f.PanelP1.Visible)
        f.Close()
    End Sub

    <Fact>
    Public Sub InverterAndBalconyTestsReadLoopbackDevicesAndReportWhereNothingListens()
        Dim f = Zeige()
        f.ComboBoxDATASOURCE.SelectedIndex = 3
        ' The scripted device answers /all for the inverter test and /report for the balcony test;
        ' it serves no more once the Using block ends.
        Using s As New Geraet("get /all {""Inverter_YieldToday"":1,""Inverter_TotalYield"":2,""Inverter_ActivePower"":2,""PowerMeter_ActivePower"":0,""BatterySOC"":50,""Inverter_InputPower"":2.5,""Houseload"":1,""Balcony_InputPower"":0}
get /report {""power"":350,""relay"":true}"), d As New DialogCatcher
            f.TextBoxINVIP1.Text = s.Adresse
            f.ButtonTESTINVERTER.PerformClick()
            ' Inverter_InputPower 2.5 is shown as "2,500 kW" in de-DE.
            Assert.Equal("DC: 2,500 kW", f.Label_TestStatus.Text)
            f.TextBoxBALCONYIP1.Text = s.Adresse
            f.ComboBoxBALCONYDevice1.SelectedIndex = 1
            f.TextBoxBALCONYNAME1.Text = "West"
            ' Port 1 on loopback is expected to have no listener, so that balcony reports 0 W with
            ' ERROR.
            f.TextBoxBALCONYIP2.Text = "127.0.0.1:1"
            f.ComboBoxBALCONYDevice2.SelectedIndex = 1
            f.TextBoxBALCONYNAME2.Text = "Ost"
            f.ButtonTESTBALCONY.PerformClick()
            Assert.Contains("West: 350 W", Meldung())
            Assert.Contains("Ost: 0 W ERROR", Meldung())
        End Using
        f.TextBoxINVIP1.Text = "127.0.0.1:1"
        f.ButtonTESTINVERTER.PerformClick()
        Assert.StartsWith("ERROR", f.Label_TestStatus.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ModbusPresetEditorSetsTheRegisterThatUniversalModbusReads()
        LadeModbusPreset("OWN MODBUS DEFINITION")
        S.Datenquelle = 4
        Dim f = Zeige()
        ' The editor is changed from a 50 ms timer, which can fire while Button_ModbusConfig's
        ' click has the editor open. The handler stops the timer first, so the edit and save
        ' happen once.
        Using geraet As New Geraet("reg 1 40000 i32 4321"), uhr As New Timer With {.Interval = 50}
            AddHandler uhr.Tick, Sub()
                                     For Each editor In Application.OpenForms.OfType(Of FRM_ModbusPreset)().ToList()
                                         uhr.Stop()
                                         ' Sets the REG_DC row of the table to register 40000 and
                                         ' saves the preset.
                                         editor.Tabelle.Rows.Cast(Of DataGridViewRow)().First(Function(z) z.Cells(0).Value = "REG_DC").Cells(1).Value = "40000"
                                         editor.ButtonSAVE.PerformClick()
                                     Next
                                 End Sub
            uhr.Start()
            f.Button_ModbusConfig.PerformClick()
            S.ModbusPort = geraet.ModbusPort
            f.TextBoxINVIP1.Text = "127.0.0.1"
            f.NumericUpDownMB1.Value = 1
            ' Slots 2 and 3 are cleared. The expected "4,321 kW" is 4321 from unit 1's register
            ' 40000 divided by 1000.
            Global_TempInputPower(2) = 0
            Global_TempInputPower(3) = 0
            f.ButtonTESTINVERTER.PerformClick()
            Assert.Equal("DC: 4,321 kW", f.Label_TestStatus.Text)
            Assert.Contains("modbus unit 1 read 40000", geraet.Log())
        End Using
        ' Reloading the preset from its saved form shows that the editor wrote 40000 into the
        ' definition.
        LadeModbusPreset("OWN MODBUS DEFINITION")
        Assert.Equal(40000, UniversalInverterModbus(1).REG_DC)
        f.Close()
    End Sub

    <Fact>
    Public Sub GoeOpensTestsTheWallboxAndSetShowsThePriceMode()
        S.GOE_DATASOURCE = 0
        Dim f = Zeige()
        f.ButtonGOE.PerformClick()
        Dim g = Application.OpenForms.OfType(Of FRM_Goe)().Single()
        ' The status request asks only for the filtered fields; the reply's amp and car are enough
        ' for a successful query.
        Using s As New Geraet("get /api/status?filter=amp,psm,frc,fna,modelStatus,car,err,tpa {""amp"":16,""car"":1}"), d As New DialogCatcher
            g.TextBoxGOEIP.Text = s.Adresse
            g.ButtonTEST.PerformClick()
            Assert.Contains("successfully queried", Meldung())
        End Using
        ' Price mode 5, once applied, shows the price panel.
        g.ComboBoxGOEMode.SelectedIndex = 5
        g.Button_Use.PerformClick()
        Assert.Equal(5, S.GOE_DATASOURCE)
        Assert.True(g.Panel_Price.Visible)
        g.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub SurplusRuleTestSwitchesOnAndOffReportsErrorsAndKeepsTheRulesFile()
        LadeSurePlus()
        Dim f = Zeige()
        f.ButtonSUREPLUS.PerformClick()
        Dim sp = Application.OpenForms.OfType(Of FRM_Sureplus)().Single()
        Dim tot As String
        Using s As New Geraet("get /relay/0 {}"), d As New DialogCatcher
            sp.TextBox_Name.Text = "Heizstab"
            sp.ComboBoxDEVTYPE.SelectedIndex = 1
            sp.TextBoxSwitchIP.Text = s.Adresse
            sp.ComboBoxSurePlusMode.SelectedIndex = 4
            ' Mode 4 with Use applied: the test click is expected to switch the relay on.
            sp.Button_Use.PerformClick()
            sp.ButtonTEST.PerformClick()
            Assert.Contains("turns the device ON", Meldung())
            Inverter_DCPower = 0
            sp.NumericUpDown_EnergyDC.Value = 1
            ' DC power 0 against 1 kW required in mode 2: the test click is expected to switch the
            ' relay off.
            sp.ComboBoxSurePlusMode.SelectedIndex = 2
            sp.Button_Use.PerformClick()
            sp.ButtonTEST.PerformClick()
            Assert.Contains("turns the device OFF", Meldung())
            Assert.Equal({"/relay/0?turn=on", "/relay/0?turn=off"}, s.Anfragen)
            tot = s.Adresse
        End Using
        Using d As New DialogCatcher
            ' The Using block has ended, so the saved address no longer answers and the test
            ' reports a communication error.
            sp.ButtonTEST.PerformClick()
            Assert.Contains("Communication ERROR!", Meldung())
        End Using
        sp.Close()
        ' Reloading the rules file shows that name and address were kept after the window closed.
        LadeSurePlus()
        Assert.Equal("Heizstab", Sureplus(1).Name)
        Assert.Equal(tot, Sureplus(1).IP)
        f.Close()
    End Sub

    <Fact>
    Public Sub HourlyPricesRankTheCachedPricesAndLadeEPEXReadsThemBack()
        ' Today's prices as the price server gives them and the code caches them: 10 ct, at 3 o'clock 1 ct.
        Dim preise As New List(Of String)
        For h = 0 To 23
            ' Start of local hour h as milliseconds since 1970-01-01, shifted back by 1 +
            ' SommerZeitPlus hours; each entry lasts 3 600 000 ms.
            Dim beginn = CLng((Today.AddHours(h - 1 - SommerZeitPlus) - New Date(1970, 1, 1)).TotalMilliseconds)
            preise.Add("{""start_timestamp"":" & beginn & ",""end_timestamp"":" & beginn + 3600000 & ",""marketprice"":" & If(h = 3, 10, 100) & ",""unit"":""Eur/MWh""}")
        Next
        IO.File.WriteAllText("c:\BOPVuno\EPEX.json", "{""object"":""list"",""data"":[" & String.Join(",", preise) & "]}")
        ' 9001 slots cover the highest index, 366 × 24 + 23 = 8807, and clear the prices left from
        ' earlier tests.
        ReDim EPEX(9000)
        S.EPEXLand = 0
        Dim f = Zeige()
        f.Button_Awattar.PerformClick()
        Dim a = Application.OpenForms.OfType(Of FRM_Awattar)().Single()
        Dim stunde As Integer = Today.DayOfYear * 24
        ' The cheapest hour, 3 o'clock, ranks 1 and the hour after it ranks 100.
        Assert.Equal(1, EPEX(stunde + 3).ranking)
        Assert.Equal(100, EPEX(stunde + 4).ranking)
        ' The window shows the day's range from the 10 Eur/MWh hour to the 100 Eur/MWh hours, in
        ' cents per kWh.
        Assert.Contains("1,000 - 10,000 ct", a.Label_Werte.Text)
        a.Close()
        ReDim EPEX(9000)
        LadeEPEX()
        Assert.Equal(1, EPEX(stunde + 3).ranking)
        Assert.Equal(10, EPEX(stunde + 4).marketprice)
        f.Close()
    End Sub
End Class
