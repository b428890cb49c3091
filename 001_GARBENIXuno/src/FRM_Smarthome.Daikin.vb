' Runs an air-conditioner control panel on the smarthome form. Each click handler beeps, changes
' one of the d* values in My.Settings (power, operating mode, swing mode, fan speed or
' temperature), then sends all of them together with the unit address dIP in a single
' RendaLia.BODaikinSet call. Because every command sends the whole set, these settings are the
' panel's shared state, and a handler's change stays stored whatever text the call returns. That
' text goes to ShowDaikinDisplay, which redraws the panel from the settings. Timer1 polls the unit
' through the same settings, and the back handler stops it and hides the panel.
Partial Public Class FRM_Smarthome
    Inherits Form

    '#######################################################################################################################
    '# Smarthome Air Condition
    '#######################################################################################################################




    '#### Mode #################################################################################
    Private Sub Button_Mode_Auto_Click(sender As Object, e As EventArgs) Handles Button_Mode_Auto.Click, Button_Mode_Dehumity.Click

        ' One handler serves both Button_Mode_Auto and Button_Mode_Dehumity, so the sender test
        ' below is what tells them apart.
        TouchBeep()

        '----------------- Standard Coomand ausführen
        My.Settings.dOperatingMode = If(sender Is Button_Mode_Auto, 0, 2)
        ' The sender test stores 0 for Button_Mode_Auto and 2 for the dehumidify button, which
        ' ShowDaikinDisplay labels "auto" and "dehumidify". The call then sends the full parameter
        ' set, not just the mode.
        Dim sReturn As String = RendaLia.BODaikinSet(My.Settings.dIP, My.Settings.dPower, My.Settings.dOperatingMode, My.Settings.dSwingMode, My.Settings.dFanSpeed, My.Settings.dTemperature)

        '----------------- View Daikin Display
        ShowDaikinDisplay(sReturn)

    End Sub


    Private Sub Button_Mode_Cold_Click(sender As Object, e As EventArgs) Handles Button_Mode_Cold.Click

        TouchBeep()

        '----------------- Standard Coomand ausführen
        My.Settings.dOperatingMode = 3
        ' Mode 3 is the entry ShowDaikinDisplay labels "cooling". Power, swing, fan and
        ' temperature are sent unchanged from their stored values.
        Dim sReturn As String = RendaLia.BODaikinSet(My.Settings.dIP, My.Settings.dPower, My.Settings.dOperatingMode, My.Settings.dSwingMode, My.Settings.dFanSpeed, My.Settings.dTemperature)

        '----------------- View Daikin Display
        ShowDaikinDisplay(sReturn)

    End Sub


    Private Sub Button_Mode_Hot_Click(sender As Object, e As EventArgs) Handles Button_Mode_Hot.Click

        TouchBeep()

        '----------------- Standard Coomand ausführen
        My.Settings.dOperatingMode = 4
        ' Mode 4 maps to "heating" in ShowDaikinDisplay's label table.
        Dim sReturn As String = RendaLia.BODaikinSet(My.Settings.dIP, My.Settings.dPower, My.Settings.dOperatingMode, My.Settings.dSwingMode, My.Settings.dFanSpeed, My.Settings.dTemperature)

        '----------------- View Daikin Display
        ShowDaikinDisplay(sReturn)

    End Sub


    Private Sub Button_Mode_Fan_Click(sender As Object, e As EventArgs) Handles Button_Mode_Fan.Click

        TouchBeep()

        '----------------- Standard Coomand ausführen
        My.Settings.dOperatingMode = 6
        ' Mode 6 maps to "fan" in the label table. The table has an empty entry at index 5, so no
        ' button here uses 5.
        Dim sReturn As String = RendaLia.BODaikinSet(My.Settings.dIP, My.Settings.dPower, My.Settings.dOperatingMode, My.Settings.dSwingMode, My.Settings.dFanSpeed, My.Settings.dTemperature)

        '----------------- View Daikin Display
        ShowDaikinDisplay(sReturn)

    End Sub
    '#### Mode #################################################################################






    '#### Fan #################################################################################
    Private Sub Button_Fan_Auto_Click(sender As Object, e As EventArgs) Handles Button_Fan_Auto.Click

        TouchBeep()

        '----------------- Standard Coomand ausführen
        My.Settings.dFanSpeed = 1
        ' Fan speed 1 is below the 3–7 band that the minus and plus handlers keep to. From this
        ' value, either step button lands on 3.
        Dim sReturn As String = RendaLia.BODaikinSet(My.Settings.dIP, My.Settings.dPower, My.Settings.dOperatingMode, My.Settings.dSwingMode, My.Settings.dFanSpeed, My.Settings.dTemperature)

        '----------------- View Daikin Display
        ShowDaikinDisplay(sReturn)

    End Sub


    Private Sub Button_Fan_SpeedMinus_Click(sender As Object, e As EventArgs) Handles Button_Fan_SpeedMinus.Click

        TouchBeep()

        '----------------- Standard Coomand ausführen
        My.Settings.dFanSpeed -= 1
        ' Minus only clamps the low end. 5 becomes 4, 3 becomes 2 and is clamped to 3, and 1
        ' (auto) becomes 0 and is clamped to 3. A stored value above 7 would only drop by one.
        If My.Settings.dFanSpeed < 3 Then My.Settings.dFanSpeed = 3

        Dim sReturn As String = RendaLia.BODaikinSet(My.Settings.dIP, My.Settings.dPower, My.Settings.dOperatingMode, My.Settings.dSwingMode, My.Settings.dFanSpeed, My.Settings.dTemperature)

        '----------------- View Daikin Display
        ShowDaikinDisplay(sReturn)

    End Sub


    Private Sub Button_Fan_SpeedPlus_Click(sender As Object, e As EventArgs) Handles Button_Fan_SpeedPlus.Click

        TouchBeep()

        '----------------- Standard Coomand ausführen
        My.Settings.dFanSpeed += 1
        ' The lower clamp lifts the special values into the stepped band: 1 (auto) becomes 2 and
        ' is raised to 3, and 2 (silent) steps to 3 directly.
        If My.Settings.dFanSpeed < 3 Then My.Settings.dFanSpeed = 3
        ' The upper clamp holds the top: 7 becomes 8 and is set back to 7.
        If My.Settings.dFanSpeed > 7 Then My.Settings.dFanSpeed = 7

        Dim sReturn As String = RendaLia.BODaikinSet(My.Settings.dIP, My.Settings.dPower, My.Settings.dOperatingMode, My.Settings.dSwingMode, My.Settings.dFanSpeed, My.Settings.dTemperature)

        '----------------- View Daikin Display
        ShowDaikinDisplay(sReturn)

    End Sub


    Private Sub Button_Fan_Silent_Click(sender As Object, e As EventArgs) Handles Button_Fan_Silent.Click

        TouchBeep()

        '----------------- Standard Coomand ausführen
        My.Settings.dFanSpeed = 2
        ' Silent uses code 2. The next plus press gives 3, and a minus press goes to 1 and is
        ' clamped to 3.
        Dim sReturn As String = RendaLia.BODaikinSet(My.Settings.dIP, My.Settings.dPower, My.Settings.dOperatingMode, My.Settings.dSwingMode, My.Settings.dFanSpeed, My.Settings.dTemperature)

        '----------------- View Daikin Display
        ShowDaikinDisplay(sReturn)

    End Sub
    '#### Fan #################################################################################





    '#### Flaps #################################################################################
    Private Sub Button_SwingMode_No_Click(sender As Object, e As EventArgs) Handles Button_SwingMode_No.Click

        ' Flap buttons store swing codes 0 to 3 in the order No, Vert, Horizont, Both.
        ' ShowDaikinDisplay has no field for swing, so the panel shows the choice only through the
        ' returned text.
        TouchBeep()

        '----------------- Standard Coomand ausführen
        My.Settings.dSwingMode = 0
        Dim sReturn As String = RendaLia.BODaikinSet(My.Settings.dIP, My.Settings.dPower, My.Settings.dOperatingMode, My.Settings.dSwingMode, My.Settings.dFanSpeed, My.Settings.dTemperature)

        '----------------- View Daikin Display
        ShowDaikinDisplay(sReturn)

    End Sub


    Private Sub Button_SwingMode_Vert_Click(sender As Object, e As EventArgs) Handles Button_SwingMode_Vert.Click

        TouchBeep()

        '----------------- Standard Coomand ausführen
        My.Settings.dSwingMode = 1
        ' Code 1 is sent together with the current power, mode, fan and temperature values.
        Dim sReturn As String = RendaLia.BODaikinSet(My.Settings.dIP, My.Settings.dPower, My.Settings.dOperatingMode, My.Settings.dSwingMode, My.Settings.dFanSpeed, My.Settings.dTemperature)

        '----------------- View Daikin Display
        ShowDaikinDisplay(sReturn)

    End Sub


    Private Sub Button_SwingMode_Horizont_Click(sender As Object, e As EventArgs) Handles Button_SwingMode_Horizont.Click

        TouchBeep()

        '----------------- Standard Coomand ausführen
        My.Settings.dSwingMode = 2
        ' Code 2, sent with the rest of the stored state.
        Dim sReturn As String = RendaLia.BODaikinSet(My.Settings.dIP, My.Settings.dPower, My.Settings.dOperatingMode, My.Settings.dSwingMode, My.Settings.dFanSpeed, My.Settings.dTemperature)

        '----------------- View Daikin Display
        ShowDaikinDisplay(sReturn)

    End Sub


    Private Sub Button_SwingMode_Both_Click(sender As Object, e As EventArgs) Handles Button_SwingMode_Both.Click

        TouchBeep()

        '----------------- Standard Coomand ausführen
        My.Settings.dSwingMode = 3
        ' Code 3, sent with the rest of the stored state.
        Dim sReturn As String = RendaLia.BODaikinSet(My.Settings.dIP, My.Settings.dPower, My.Settings.dOperatingMode, My.Settings.dSwingMode, My.Settings.dFanSpeed, My.Settings.dTemperature)

        '----------------- View Daikin Display
        ShowDaikinDisplay(sReturn)

    End Sub
    '#### Flaps #################################################################################


    '#### Temperature / On-Off #################################################################
    Private Sub Button_Temp_Plus_Click(sender As Object, e As EventArgs) Handles Button_Temp_Plus.Click, Button_Temp_Minus.Click

        ' Plus and minus share this handler; the sender decides the sign of the step.
        TouchBeep()

        '----------------- Standard Coomand ausführen
        My.Settings.dTemperature += If(sender Is Button_Temp_Plus, 1, -1)
        ' The step is applied with no bound in this code: 22 becomes 23 for plus and 21 for minus,
        ' and that sum is what gets sent.
        Dim sReturn As String = RendaLia.BODaikinSet(My.Settings.dIP, My.Settings.dPower, My.Settings.dOperatingMode, My.Settings.dSwingMode, My.Settings.dFanSpeed, My.Settings.dTemperature)

        '----------------- View Daikin Display
        ShowDaikinDisplay(sReturn)

    End Sub


    Private Sub Panel_IO_Click(sender As Object, e As EventArgs) Handles Panel_IO.Click, Label_IO.Click, PictureBox_IO.Click

        TouchBeep()

        '----------------- Standard Coomand ausführen
        My.Settings.dPower = If(My.Settings.dPower = 0, 1, 0)
        ' The toggle treats any non-zero power as on. 0 becomes 1, and 1 (or any other value)
        ' becomes 0. Panel, label and picture clicks all reach this same toggle.
        Dim sReturn As String = RendaLia.BODaikinSet(My.Settings.dIP, My.Settings.dPower, My.Settings.dOperatingMode, My.Settings.dSwingMode, My.Settings.dFanSpeed, My.Settings.dTemperature)

        '----------------- View Daikin Display
        ShowDaikinDisplay(sReturn)

    End Sub


    ''' <summary>
    ''' Reads the unit the tile opened (dIP) into the d* settings every 20 s while the panel is open.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Innen and Aussen start at 0, and the labels show whatever they hold after the sensor
        ' call.
        Dim Innen, Aussen As Integer
        Dim sReturn As String = RendaLia.BODaikinGetSensors(My.Settings.dIP, Innen, Aussen)
        Label_TempInside.Text = Innen & "°C"
        Label_TempOutside.Text = Aussen & "°C"
        ' The state query's text is appended to the sensor call's text with no separator added
        ' here. Both end up in the one display box.
        sReturn &= RendaLia.BODaikinGet(My.Settings.dIP, My.Settings.dPower, My.Settings.dOperatingMode, My.Settings.dSwingMode, My.Settings.dFanSpeed, My.Settings.dTemperature)
        ' Redraw runs after the query, so the labels and power image follow the settings as they
        ' stand once the call returns.
        ShowDaikinDisplay(sReturn)
    End Sub

    ''' <summary>
    ''' Shows the unit's answer (empty when it took the command) and the d* state.
    ''' </summary>
    Public Sub ShowDaikinDisplay(Antwort As String)
        TextBox_Display.Text = Antwort
        Label_GradeEingestellt.Text = My.Settings.dTemperature & "°C"
        ' Eight comma-separated entries cover modes 0 to 7. For example, 3 gives "cooling" and 5
        ' gives an empty label. A mode outside 0–7 makes the index fail and throws.
        Label_Mode.Text = Split("auto,auto,dehumidify,cooling,heating,,fan,auto", ",")(My.Settings.dOperatingMode)
        ' Only a power value of exactly 1 shows the active button image; every other value shows
        ' the disabled one.
        PictureBox_IO.Image = If(My.Settings.dPower = 1, My.Resources.ac_blue_button, My.Resources.ac_blue_button_disabled)
    End Sub

    Private Sub PictureBoxBackDaikin_Click(sender As Object, e As EventArgs) Handles PictureBoxBackDaikin.Click, Label1_TitelDaikin.Click, Label_DaikinDeviceIP.Click, Panel1.Click
        ' Stopping the timer first means no further poll or redraw runs for the hidden panel.
        ' Several title and panel controls share this exit.
        Timer1.Enabled = False
        Panel_DaikinSim.Visible = False
    End Sub

End Class
