' Runs the smart-home page of the form, which shows, polls, switches and edits the device slots
' held in the SmartHomeButtons array. ShowSmartHomeButtons maps the current page (1 to 5) onto
' seven consecutive slots, and ShowSmartHomePreviewButton draws one slot the same way in the
' editor. LeseSmartHomeDatenAusSwitches polls a slot's device over HTTP according to its
' DeviceType and writes the power, on/off state and temperature back into that slot. SchalteSwitch
' sends on/off commands, and SchalteDaikin uses the Daikin_* entries of My.Settings as scratch
' space for a read-then-write exchange. ErrorCounter is shared by polling, switching and the
' editor: failures raise it, success resets it, and above 10 switching stops. The editor loads a
' slot with ZeigeSmartHomeButtonForEdit, and ButtonTestAndSave_Click writes the fields back, polls
' once, saves and redraws, in that order.
Partial Public Class FRM_Smarthome
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws slot BTN on the editor's preview button with the same rules the page buttons use. Tag
    ''' keeps the slot index.
    ''' </summary>
    Sub ShowSmartHomePreviewButton(ByVal BTN As Integer)

        With ButtonPreview
            .Tag = BTN
            If SmartHomeButtons(BTN).aktiv Then
                ' An active slot shows its text with a second, blank line added. The button takes
                ' the slot's own colour while the device is on, and dark grey while it is off.
                .Text = SmartHomeButtons(BTN).buttontext & vbNewLine & " "
                If SmartHomeButtons(BTN).eingeschaltet Then
                    .BackColor = Color.FromName(SmartHomeButtons(BTN).Buttonfarbe)
                Else
                    .BackColor = Color.DarkGray
                End If
            Else
                ' An inactive slot is shown as an empty black button, whatever its stored state.
                .Text = ""
                .BackColor = Color.Black
            End If

        End With
    End Sub

    ''' <summary>
    ''' Fills the page caption, the arrow buttons and the seven page buttons for the page in
    ''' SmartHomeButtonsPage, which is expected to be 1 to 5.
    ''' </summary>
    Sub ShowSmartHomeButtons()

        ' Language 0 gives the English caption, and any other value gives the German one.
        If My.Settings.Language = 0 Then
            Label_Page.Text = "Smart Home - Page " & SmartHomeButtonsPage.ToString & "/5"
        Else
            Label_Page.Text = "Smart Home - Seite " & SmartHomeButtonsPage.ToString & "/5"

        End If
        ' A non-empty custom title for the current page replaces the default caption. At most one
        ' of these five lines matches.
        If My.Settings.SHTITLE1 <> "" And SmartHomeButtonsPage = 1 Then Label_Page.Text = My.Settings.SHTITLE1
        If My.Settings.SHTITLE2 <> "" And SmartHomeButtonsPage = 2 Then Label_Page.Text = My.Settings.SHTITLE2
        If My.Settings.SHTITLE3 <> "" And SmartHomeButtonsPage = 3 Then Label_Page.Text = My.Settings.SHTITLE3
        If My.Settings.SHTITLE4 <> "" And SmartHomeButtonsPage = 4 Then Label_Page.Text = My.Settings.SHTITLE4
        If My.Settings.SHTITLE5 <> "" And SmartHomeButtonsPage = 5 Then Label_Page.Text = My.Settings.SHTITLE5
        ' The left arrow is hidden on page 1 and the right arrow on page 5, which keeps page
        ' navigation inside 1 to 5.
        If SmartHomeButtonsPage = 1 Then
            ButtonLinks.Visible = False
        Else
            ButtonLinks.Visible = True
        End If
        If SmartHomeButtonsPage = 5 Then
            ButtonRechts.Visible = False
        Else
            ButtonRechts.Visible = True
        End If
        ' First slot of the page. For example, page 3 gives (3-1)*7+1 = 15, so the buttons show
        ' slots 15 to 21. Page 5 reaches slot 35, so the array must reach index 35. Slot 0 never
        ' appears on a page.
        Dim BTN As Integer = (SmartHomeButtonsPage - 1) * 7 + 1
        With ButtonSH1
            ' Tag records which slot this button currently shows, so a click can be mapped back to
            ' SmartHomeButtons.
            .Tag = BTN
            If SmartHomeButtons(BTN).aktiv Then
                .Text = SmartHomeButtons(BTN).buttontext & vbNewLine & " "
                If SmartHomeButtons(BTN).eingeschaltet Then
                    .BackColor = Color.FromName(SmartHomeButtons(BTN).Buttonfarbe)
                Else
                    .BackColor = Color.DarkGray
                End If
            Else
                .Text = ""
                .BackColor = Color.Black
            End If

        End With
        ' Each following button takes the next slot, using the same drawing rules as the first.
        BTN = BTN + 1
        With ButtonSH2
            .Tag = BTN
            If SmartHomeButtons(BTN).aktiv Then
                .Text = SmartHomeButtons(BTN).buttontext & vbNewLine & " "
                If SmartHomeButtons(BTN).eingeschaltet Then
                    .BackColor = Color.FromName(SmartHomeButtons(BTN).Buttonfarbe)
                Else
                    .BackColor = Color.DarkGray
                End If
            Else
                .Text = ""
                .BackColor = Color.Black
            End If
        End With
        BTN = BTN + 1
        With ButtonSH3
            .Tag = BTN
            If SmartHomeButtons(BTN).aktiv Then
                .Text = SmartHomeButtons(BTN).buttontext & vbNewLine & " "
                If SmartHomeButtons(BTN).eingeschaltet Then
                    .BackColor = Color.FromName(SmartHomeButtons(BTN).Buttonfarbe)
                Else
                    .BackColor = Color.DarkGray
                End If
            Else
                .Text = ""
                .BackColor = Color.Black
            End If
        End With

        BTN = BTN + 1
        With ButtonSH4
            .Tag = BTN
            If SmartHomeButtons(BTN).aktiv Then
                .Text = SmartHomeButtons(BTN).buttontext & vbNewLine & " "
                If SmartHomeButtons(BTN).eingeschaltet Then
                    .BackColor = Color.FromName(SmartHomeButtons(BTN).Buttonfarbe)
                Else
                    .BackColor = Color.DarkGray
                End If
            Else
                .Text = ""
                .BackColor = Color.Black
            End If
        End With

        BTN = BTN + 1
        With ButtonSH5
            .Tag = BTN
            If SmartHomeButtons(BTN).aktiv Then
                .Text = SmartHomeButtons(BTN).buttontext & vbNewLine & " "
                If SmartHomeButtons(BTN).eingeschaltet Then
                    .BackColor = Color.FromName(SmartHomeButtons(BTN).Buttonfarbe)
                Else
                    .BackColor = Color.DarkGray
                End If
            Else
                .Text = ""
                .BackColor = Color.Black
            End If
        End With

        BTN = BTN + 1
        With ButtonSH6
            .Tag = BTN
            If SmartHomeButtons(BTN).aktiv Then
                .Text = SmartHomeButtons(BTN).buttontext & vbNewLine & " "
                If SmartHomeButtons(BTN).eingeschaltet Then
                    .BackColor = Color.FromName(SmartHomeButtons(BTN).Buttonfarbe)
                Else
                    .BackColor = Color.DarkGray
                End If
            Else
                .Text = ""
                .BackColor = Color.Black
            End If
        End With

        BTN = BTN + 1
        ' The seventh button holds the last slot of the page, for example slot 7 on page 1 or 35
        ' on page 5.
        With ButtonSH7
            .Tag = BTN
            If SmartHomeButtons(BTN).aktiv Then
                .Text = SmartHomeButtons(BTN).buttontext & vbNewLine & " "
                If SmartHomeButtons(BTN).eingeschaltet Then
                    .BackColor = Color.FromName(SmartHomeButtons(BTN).Buttonfarbe)
                Else
                    .BackColor = Color.DarkGray
                End If
            Else
                .Text = ""
                .BackColor = Color.Black
            End If

        End With

    End Sub

    ''' <summary>
    ''' Polls one slot's device and stores its state in the slot. Every detected failure raises
    ''' ErrorCounter and leaves at once. A case that runs to the end reaches the reset of
    ''' ErrorCounter after the Select.
    ''' </summary>
    Sub LeseSmartHomeDatenAusSwitches(ByVal index As Integer)
        ' A blank address, or one shorter than 9 characters, skips polling without touching
        ' ErrorCounter.
        If Trim(SmartHomeButtons(index).IP_HTTPURL) = "" Or SmartHomeButtons(index).IP_HTTPURL.Length < 9 Then Exit Sub
        Select Case SmartHomeButtons(index).DeviceType
            ' Type 0 does nothing here, but it still falls through to the ErrorCounter reset.
            Case 0 'Nicht definiert

            Case 1 'Shelly1
                Dim AntwortZeile As String
                ' Type 1 asks for the switch status of channel Kanal with the timeout argument
                ' 4000. The reply is checked as text for error markers before any parsing.
                AntwortZeile = BODownloadGETJSON("http://" & SmartHomeButtons(index).IP_HTTPURL & "/rpc/Switch.GetStatus?id=" & SmartHomeButtons(index).Kanal.ToString, 4000)
                If AntwortZeile.Contains("(404)") Or AntwortZeile.Contains("ERROR") Or AntwortZeile = "500" Then
                    SmartHomeButtons(index).ErrorCounter += 1
                    Exit Sub
                End If
                ' A reply without "output" counts as a failure, so the dictionary lookup of
                ' "output" further down finds its key.
                If AntwortZeile.Contains("output") = False Then
                    SmartHomeButtons(index).ErrorCounter += 1
                    Exit Sub
                End If
                Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer()
                Dim dic As Dictionary(Of Object, Object) = serializer.Deserialize(Of Dictionary(Of Object, Object))(AntwortZeile)
                'Smartmeter: Daten einlesen
                If AntwortZeile.Contains("apower") Then
                    Dim LEistung As Double
                    LEistung = dic("apower")
                    ' Only the size of the power is kept. For example, -35.5 becomes 35.5.
                    If LEistung < 0 Then LEistung = LEistung * -1

                    SmartHomeButtons(index).Smartmeter = LEistung
                Else
                    SmartHomeButtons(index).Smartmeter = 0
                    SmartHomeButtons(index).SmartmeterAvailable = False
                End If

                ' The deserialized "output" value is converted to Boolean and becomes the on/off
                ' state shown on the button.
                Dim eing As Boolean = dic("output")
                SmartHomeButtons(index).eingeschaltet = eing
                'GET Temp
                If SmartHomeButtons(index).TemperaturAvailable Then
                    Dim pos As Integer
                    pos = InStr(AntwortZeile, "temperature")
                    If pos > 0 Then
                        ' Takes the text that starts a fixed number of characters past the key's
                        ' 1-based position. The value ends at the next comma.
                        Dim str As String = Strings.Right(AntwortZeile, AntwortZeile.Length - pos - 18)

                        pos = InStr(str, ",") - 1
                        ' A comma right at the start of the remaining text, or no comma at all,
                        ' gives a pos of 0 or less, and the temperature is left unchanged.
                        If pos > 0 Then
                            Dim strTemperatur As String = Strings.Left(str, pos)
                            ' The dot is swapped for the current culture's decimal separator, which
                            ' the conversion to Double follows.
                            strTemperatur = strTemperatur.Replace(".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                            SmartHomeButtons(index).Temperatur = strTemperatur

                        End If
                    End If
                End If


                'Ende von Shelly1
            Case 2 'Shelly 1PM
                Dim AntwortZeile As String
                ' Type 2 reads a single report with timeout argument 1000. Unlike types 1, 6 and
                ' 7, a bare "500" reply is not treated as an error here.
                AntwortZeile = BODownloadGETJSON("http://" & SmartHomeButtons(index).IP_HTTPURL & "/report", 1000)
                If AntwortZeile.Contains("(404)") Or AntwortZeile.Contains("ERROR") Then
                    SmartHomeButtons(index).ErrorCounter += 1
                    Exit Sub
                End If
                ' A reply without "relay" counts as a failure. Only the "relay" key is checked
                ' before "power" and "temperature" are read from the same dictionary.
                If AntwortZeile.Contains("relay") = False Then
                    SmartHomeButtons(index).ErrorCounter += 1
                    Exit Sub
                End If
                Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer()
                Dim dic As Dictionary(Of Object, Object) = serializer.Deserialize(Of Dictionary(Of Object, Object))(AntwortZeile)
                ' A relay value of 0 means off, and any other integer means on.
                Dim ein As Integer = dic("relay")
                If ein = 0 Then
                    SmartHomeButtons(index).eingeschaltet = False
                Else
                    SmartHomeButtons(index).eingeschaltet = True
                End If

                SmartHomeButtons(index).Smartmeter = dic("power")

                ' A negative power reading is stored as a positive value, as for the other meter
                ' types.
                If SmartHomeButtons(index).Smartmeter < 0 Then SmartHomeButtons(index).Smartmeter = SmartHomeButtons(index).Smartmeter * -1
                SmartHomeButtons(index).Temperatur = dic("temperature")

                'Ende von Shelly 1PM
            Case 3 'Shelly PM
                Dim AntwortZeile As String
                ' Type 3 needs two requests: power from /meter/0, then state from /relay/0. If the
                ' second request fails, the new power value is already stored, but the state is
                ' not updated and the counter still rises.
                AntwortZeile = BODownloadGETJSON("http://" & SmartHomeButtons(index).IP_HTTPURL & "/meter/0", 1000)
                If AntwortZeile.Contains("(404)") Or AntwortZeile.Contains("ERROR") Then
                    SmartHomeButtons(index).ErrorCounter += 1
                    Exit Sub
                End If
                If AntwortZeile.Contains("power") = False Then
                    SmartHomeButtons(index).ErrorCounter += 1
                    Exit Sub
                End If
                Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer()
                Dim dic As Dictionary(Of Object, Object)
                dic = serializer.Deserialize(Of Dictionary(Of Object, Object))(AntwortZeile)
                Dim BetriebsLeistung As Double = dic("power")
                If BetriebsLeistung < 0 Then BetriebsLeistung = BetriebsLeistung * -1
                SmartHomeButtons(index).Smartmeter = BetriebsLeistung
                AntwortZeile = BODownloadGETJSON("http://" & SmartHomeButtons(index).IP_HTTPURL & "/relay/0", 1000)
                If AntwortZeile.Contains("(404)") Or AntwortZeile.Contains("ERROR") Then
                    SmartHomeButtons(index).ErrorCounter += 1
                    Exit Sub
                End If
                ' The serializer from the first request is reused for the relay reply, and "ison"
                ' gives the on/off state.
                dic = serializer.Deserialize(Of Dictionary(Of Object, Object))(AntwortZeile)
                Dim eing As Boolean = dic("ison")
                SmartHomeButtons(index).eingeschaltet = eing

            ' Type 4 reads the two sensor values into Temp1 and Temp2, and those become Temperatur
            ' and Temperatur1. The sensor call's returned text is overwritten without being
            ' checked.
            Case 4 'Daikin
                Dim Antwortzeile As String
                Dim Temp1 As Integer
                Dim Temp2 As Integer
                Antwortzeile = BODaikinGetSensors(SmartHomeButtons(index).IP_HTTPURL, Temp1, Temp2)
                SmartHomeButtons(index).Temperatur = Temp1
                SmartHomeButtons(index).Temperatur1 = Temp2
                ' The current unit state is passed through the five Daikin_* settings. An empty
                ' return counts as success, and the on/off state is then taken from Daikin_Power
                ' as it stands after the call.
                Antwortzeile = BODaikinGet(SmartHomeButtons(index).IP_HTTPURL, My.Settings.Daikin_Power, My.Settings.Daikin_Mode, My.Settings.Daikin_SwingMode, My.Settings.Daikin_FanSpeed, My.Settings.Daikin_Temp)
                If Antwortzeile <> "" Then
                    SmartHomeButtons(index).ErrorCounter += 1
                Else
                    ' Daikin_Power 0 means off, and any other value means on.
                    If My.Settings.Daikin_Power = 0 Then
                        SmartHomeButtons(index).eingeschaltet = False
                    Else
                        SmartHomeButtons(index).eingeschaltet = True
                    End If
                End If

            ' Type 6 reads the full device status for channel Kanal and requires "apower". The
            ' power is cut out of the raw text instead of deserialized.
            Case 6 'Shelly Relay Kopie von Shelly PM
                Dim AntwortZeile As String
                AntwortZeile = BODownloadGETJSON("http://" & SmartHomeButtons(index).IP_HTTPURL & "/rpc/Shelly.GetStatus?id=" & SmartHomeButtons(index).Kanal.ToString, 4000)
                If AntwortZeile.Contains("(404)") Or AntwortZeile.Contains("ERROR") Or AntwortZeile = "500" Then
                    SmartHomeButtons(index).ErrorCounter += 1
                    Exit Sub
                End If
                If AntwortZeile.Contains("apower") = False Then
                    SmartHomeButtons(index).ErrorCounter += 1
                    Exit Sub
                End If
                Dim startpos As Integer
                Dim subtxt As String
                Dim SubStr As String
                ' Finds the key, skips a fixed number of characters past it, then keeps the
                ' trimmed text up to the next comma as the number.
                startpos = InStr(AntwortZeile, "apower")
                subtxt = Strings.Right(AntwortZeile, AntwortZeile.Length - startpos - 7)
                startpos = InStr(subtxt, ",")
                SubStr = Trim(Strings.Left(subtxt, startpos - 1))
                ' Same swap as for the temperature. The conversion to Double on the next line
                ' follows the current culture.
                SubStr = SubStr.Replace(".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                Dim BetriebsLeistung As Double = SubStr
                ' As for the other meters, only the size of the power is kept.
                If BetriebsLeistung < 0 Then BetriebsLeistung = BetriebsLeistung * -1
                SmartHomeButtons(index).Smartmeter = BetriebsLeistung
                'Relay ist immer ein zeigen wir nicht an und hacken das ganze.

                SmartHomeButtons(index).SchaltenVerboten = True
                ' Every successful poll forces this type to the on state with switching forbidden,
                ' overriding whatever the editor set.
                SmartHomeButtons(index).eingeschaltet = True

            ' Type 7 reads the summed active power of the meter with id 0 and requires
            ' "total_act_power" in the reply.
            Case 7 'Shelly 3 EM
                Dim AntwortZeile As String
                AntwortZeile = BODownloadGETJSON("http://" & SmartHomeButtons(index).IP_HTTPURL & "/rpc/EM.GetStatus?id=0", 4000)
                If AntwortZeile.Contains("(404)") Or AntwortZeile.Contains("ERROR") Or AntwortZeile = "500" Then
                    SmartHomeButtons(index).ErrorCounter += 1
                    Exit Sub
                End If
                If AntwortZeile.Contains("total_act_power") = False Then
                    SmartHomeButtons(index).ErrorCounter += 1
                    Exit Sub
                End If
                Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer()
                Dim dic As Dictionary(Of Object, Object)
                dic = serializer.Deserialize(Of Dictionary(Of Object, Object))(AntwortZeile)
                Dim BetriebsLeistung As Double = dic("total_act_power")
                If BetriebsLeistung < 0 Then BetriebsLeistung = BetriebsLeistung * -1
                ' The sign is dropped here too, so the button shows the size of the total power.
                SmartHomeButtons(index).Smartmeter = BetriebsLeistung
                'Dreiphasen Shelly kann nicht Schalten
                SmartHomeButtons(index).SchaltenVerboten = True
                ' Each poll also forces the slot to on and unswitchable.
                SmartHomeButtons(index).eingeschaltet = True
                'haben keine Temperaturmessung
                SmartHomeButtons(index).TemperaturAvailable = False
                ' Each poll clears both temperature flags, so the editor checkboxes for
                ' temperature have no lasting effect on this type.
                SmartHomeButtons(index).TempperaturBig = False
            ' Type 8 is polled like type 4, except that its meter value is always set to 0.
            Case 8 'Daikin 123
                Dim Antwortzeile As String
                Dim Temp1 As Integer
                Dim Temp2 As Integer
                Antwortzeile = BODaikinGetSensors(SmartHomeButtons(index).IP_HTTPURL, Temp1, Temp2)
                SmartHomeButtons(index).Temperatur = Temp1
                SmartHomeButtons(index).Temperatur1 = Temp2
                SmartHomeButtons(index).Smartmeter = 0
                Antwortzeile = BODaikinGet(SmartHomeButtons(index).IP_HTTPURL, My.Settings.Daikin_Power, My.Settings.Daikin_Mode, My.Settings.Daikin_SwingMode, My.Settings.Daikin_FanSpeed, My.Settings.Daikin_Temp)
                If Antwortzeile <> "" Then
                    SmartHomeButtons(index).ErrorCounter += 1
                Else
                    If My.Settings.Daikin_Power = 0 Then
                        SmartHomeButtons(index).eingeschaltet = False
                    Else
                        SmartHomeButtons(index).eingeschaltet = True
                    End If
                End If

            ' Type 5 and any unlisted type leave here, so their ErrorCounter is never reset by
            ' polling.
            Case Else
                Exit Sub
        End Select
        ' Reached by every case that did not exit early. It marks the slot as reachable again for
        ' SchalteSwitch.
        SmartHomeButtons(index).ErrorCounter = 0

    End Sub

    ''' <summary>
    ''' Sends an on or off command to one slot's device. The reply is not read back for the relay
    ''' types, so the new state shows only after the next poll.
    ''' </summary>
    Sub SchalteSwitch(ByVal index As Integer, ByVal Einschalten As Boolean)

        If Trim(SmartHomeButtons(index).IP_HTTPURL) = "" Or SmartHomeButtons(index).IP_HTTPURL.Length < 9 Then Exit Sub
        ' After more than 10 counted failures, commands stop: a counter of 10 still switches, but
        ' 11 does not. Polling only resets the counter through a case that runs to the end, and
        ' ButtonTestAndSave_Click always resets it.
        If SmartHomeButtons(index).ErrorCounter > 10 Then Exit Sub
        Select Case SmartHomeButtons(index).DeviceType
            Case 0 'Nicht definiert

            ' Type 1 addresses relay channel Kanal, while types 2 and 3 use fixed paths without a
            ' channel.
            Case 1 'Shelly1
                If Einschalten Then
                    BODownloadGETJSON("http://" & SmartHomeButtons(index).IP_HTTPURL & "/relay/" & SmartHomeButtons(index).Kanal.ToString & "?turn=on", 1000)
                Else
                    BODownloadGETJSON("http://" & SmartHomeButtons(index).IP_HTTPURL & "/relay/" & SmartHomeButtons(index).Kanal.ToString & "?turn=off", 1000)
                End If
            Case 2 'Shelly 1PM
                If Einschalten Then
                    ' Type 2 uses a state parameter, 1 for on and 0 for off, instead of turn=on or
                    ' turn=off.
                    BODownloadGETJSON("http://" & SmartHomeButtons(index).IP_HTTPURL & "/relay?state=1", 1000)
                Else
                    BODownloadGETJSON("http://" & SmartHomeButtons(index).IP_HTTPURL & "/relay?state=0", 1000)
                End If
            Case 3 'Shelly PM
                Dim antwort As String
                If Einschalten Then
                    antwort = BODownloadGETJSON("http://" & SmartHomeButtons(index).IP_HTTPURL & "/relay/0?turn=on", 1000)
                Else
                    antwort = BODownloadGETJSON("http://" & SmartHomeButtons(index).IP_HTTPURL & "/relay/0?turn=off", 1000)
                End If

            ' Type 4 goes through SchalteDaikin with 1 or 0. Its button state is set here at once
            ' instead of waiting for the next poll.
            Case 4 'Daikin
                If Einschalten Then
                    SchalteDaikin(index, 1)
                    SmartHomeButtons(index).eingeschaltet = True
                Else
                    SchalteDaikin(index, 0)
                    SmartHomeButtons(index).eingeschaltet = False
                End If

            ' Types 6, 7, 8 and others are never switched here. Polling marks types 6 and 7 as
            ' unswitchable anyway.
            Case Else
                Exit Sub
        End Select
        ' The counter is reset once a command has been sent, whatever the device answered.
        SmartHomeButtons(index).ErrorCounter = 0
    End Sub

    ''' <summary>
    ''' Changes only the power of a unit. The five Daikin_* settings are set to 0 and passed to
    ''' BODaikinGet, then handed unchanged to BODaikinSet, with only Daikin_Power replaced. Mode,
    ''' swing, fan and temperature are therefore sent as the read left them.
    ''' </summary>
    Sub SchalteDaikin(ByVal index As Integer, ByVal Einschalten As Integer)
        If Trim(SmartHomeButtons(index).IP_HTTPURL) = "" Or SmartHomeButtons(index).IP_HTTPURL.Length < 9 Then Exit Sub
        Dim Antwort As String
        My.Settings.Daikin_Power = 0
        My.Settings.Daikin_Mode = 0
        My.Settings.Daikin_SwingMode = 0
        My.Settings.Daikin_FanSpeed = 0
        My.Settings.Daikin_Temp = 0
        Antwort = BODaikinGet(SmartHomeButtons(index).IP_HTTPURL, My.Settings.Daikin_Power, My.Settings.Daikin_Mode, My.Settings.Daikin_SwingMode, My.Settings.Daikin_FanSpeed, My.Settings.Daikin_Temp)
        ' A failed read is counted, but the write is still attempted with whatever values the
        ' settings hold.
        If Antwort <> "" Then SmartHomeButtons(index).ErrorCounter += 1
        ' Einschalten is 1 for on and 0 for off, as SchalteSwitch passes it.
        My.Settings.Daikin_Power = Einschalten
        Antwort = BODaikinSet(SmartHomeButtons(index).IP_HTTPURL, My.Settings.Daikin_Power, My.Settings.Daikin_Mode, My.Settings.Daikin_SwingMode, My.Settings.Daikin_FanSpeed, My.Settings.Daikin_Temp)
        If Antwort <> "" Then SmartHomeButtons(index).ErrorCounter += 1

    End Sub
    ''' <summary>
    ''' Lists every KnownColor name except Transparent and the names that are also properties of
    ''' SystemColors. What remains are the plain named colours that Color.FromName accepts for
    ''' Buttonfarbe.
    ''' </summary>
    Sub ZeigeFarbenInCombo()

        ComboBoxBTNColor.Items.Clear()
        Dim sysColorsType As Type
        sysColorsType = GetType(SystemColors)
        Dim GK As KnownColor
        For Each GK In [Enum].GetValues(GetType(KnownColor))
            If (GK <> KnownColor.Transparent) Then
                If sysColorsType.GetProperty(GK.ToString) Is Nothing Then
                    ComboBoxBTNColor.Items.Add(GK.ToString)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Tints the combo box with the chosen colour. If that colour cannot be applied as a
    ''' background, the catch falls back to DodgerBlue and puts that name in the box, so the saved
    ''' Buttonfarbe is a usable name.
    ''' </summary>
    Private Sub ComboBox_Color_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxBTNColor.SelectedIndexChanged
        Try
            ComboBoxBTNColor.BackColor = Color.FromName(ComboBoxBTNColor.Text)
        Catch
            ComboBoxBTNColor.BackColor = Color.DodgerBlue
            ComboBoxBTNColor.Text = "DodgerBlue"
        End Try
    End Sub

    ''' <summary>
    ''' Closes the editor without copying its fields into the slot. Calling the timer handler
    ''' directly refreshes the page at once instead of waiting for the next tick.
    ''' </summary>
    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click

        TouchBeep()
        Panel_Editbuttons.Visible = False
        Timer_Smarthome_Tick(sender, e)

    End Sub

    ''' <summary>
    ''' Opens the editor at a fixed position for the slot in LastButtonTag. The preview is refreshed
    ''' after the fields are loaded.
    ''' </summary>
    Private Sub EditButtonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditButtonToolStripMenuItem.Click
        Panel_Editbuttons.Left = 36
        Panel_Editbuttons.Top = 87
        Panel_Editbuttons.Visible = True
        ZeigeSmartHomeButtonForEdit(LastButtonTag)
        ButtonPreview.Refresh()
    End Sub


    ''' <summary>
    ''' Loads slot Index into the editor controls. It does not write to the slot: changes reach
    ''' SmartHomeButtons only through ButtonTestAndSave_Click.
    ''' </summary>
    Public Sub ZeigeSmartHomeButtonForEdit(Index As Integer)
        With SmartHomeButtons(Index)
            ' A slot is published to the web server when it has a name. The flag is set before the
            ' name box, because choosing "-" empties it.
            ComboBox_WebserverID.SelectedIndex = If(.Name <> "", 1, 0)
            ComboBoxDEVTYPE.SelectedIndex = .DeviceType
            ' The type handler is called directly because setting SelectedIndex to the value it
            ' already has raises no event. Without this call, captions and visibility could stay
            ' as they were for another slot.
            ComboBoxDEVTYPE_SelectedIndexChanged(Nothing, Nothing)
            TextboxBTN_IPHTTP.Text = .IP_HTTPURL
            ComboBoxDEVCHANNEL.Text = .Kanal.ToString
            TextboxBTN_BIGText.Text = .buttontext
            ' Type 5 reuses the small-text box for the login and the name box for the password,
            ' instead of subtext and name.
            If .DeviceType = 5 Then
                TextboxBTN_SmallText.Text = .ReoLinkLogin
                TextboxBTN_Name.Text = .ReoLinkPassword
            Else
                TextboxBTN_SmallText.Text = .buttonSubtext
                TextboxBTN_Name.Text = .Name
            End If
            CheckBox_ShowTemp.Checked = .TemperaturAvailable
            CheckBox_ShowTempBig.Checked = .TempperaturBig
            CheckBox_ShowSM.Checked = .SmartmeterAvailable
            CheckBox_ShowSMBig.Checked = .SmartmeterBig
            CheckBox_activate.Checked = .aktiv
            CheckBox_Switchingvorbidden.Checked = .SchaltenVerboten
            ComboBoxDEVICON.Text = .Buttonicon
            ComboBoxBTNColor.Text = .Buttonfarbe
        End With
        ' The preview shows the stored slot, so unsaved edits in the fields are not reflected
        ' until Test and Save.
        ShowSmartHomePreviewButton(Index)
    End Sub

    ''' <summary>
    ''' Shows the fields the device type uses. A ReoLink camera takes its login in the small text
    ''' box and its password in the name box.
    ''' </summary>
    Private Sub ComboBoxDEVTYPE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxDEVTYPE.SelectedIndexChanged
        ' SetSprache runs first on every change, so type 5's two captions replace the language
        ' captions only while type 5 is selected.
        SetSprache()
        ' Strips trailing "1" characters from the caption before appending the slot number. For
        ' example, a caption ending in "1" with LastButtonTag 12 ends in "12".
        Label_EditTitle.Text = Label_EditTitle.Text.TrimEnd("1"c) & LastButtonTag
        If ComboBoxDEVTYPE.SelectedIndex = 5 Then
            LabelSmallText.Text = "ReoLink Login:"
            LabelWebserverName.Text = "ReoLink Password:"
        End If
        LabelForURLButtonsOnly.Visible = ComboBoxDEVTYPE.SelectedIndex = 0
        LabelWebserverTemp.Visible = ComboBoxDEVTYPE.SelectedIndex <> 5
        ComboBox_WebserverID.Visible = ComboBoxDEVTYPE.SelectedIndex <> 5
        ' The channel box is shown only for types 1, 5 and 6, and its label follows it.
        ComboBoxDEVCHANNEL.Visible = {1, 5, 6}.Contains(ComboBoxDEVTYPE.SelectedIndex)
        LabelShellyChannel.Visible = ComboBoxDEVCHANNEL.Visible
        Button_ShellyTest.Visible = {1, 3, 6, 7}.Contains(ComboBoxDEVTYPE.SelectedIndex)
        ' When the test button is visible, the address box narrows from 635 to 390. RoundTextBoxen
        ' runs again after the width change.
        TextboxBTN_IPHTTP.Width = If(Button_ShellyTest.Visible, 390, 635)
        Hauptform.RoundTextBoxen(TextboxBTN_IPHTTP)
    End Sub

    ''' <summary>
    ''' Choosing 0 clears the name. Choosing 1 with an empty name proposes the big button text as
    ''' the name.
    ''' </summary>
    Private Sub ComboBox_WebserverID_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_WebserverID.SelectedIndexChanged
        If ComboBox_WebserverID.SelectedIndex = 0 Then TextboxBTN_Name.Text = ""
        If ComboBox_WebserverID.SelectedIndex = 1 And TextboxBTN_Name.Text = "" Then TextboxBTN_Name.Text = TextboxBTN_BIGText.Text
    End Sub

    Private Sub ComboBoxDEVICON_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxDEVICON.SelectedIndexChanged
        ' Invalidate makes the preview repaint, so a newly chosen icon appears at once.
        ButtonPreview.Invalidate()
    End Sub

    Private Sub ComboBox_GotFocus(sender As Object, e As EventArgs) Handles ComboBoxBTNColor.GotFocus, ComboBoxDEVCHANNEL.GotFocus, ComboBoxDEVICON.GotFocus, ComboBoxDEVTYPE.GotFocus, ComboBox_WebserverID.GotFocus
        ' Any of the five editor combo boxes opens its list as soon as it gets focus.
        DirectCast(sender, ComboBox).DroppedDown = True
    End Sub

    Private Sub Button_ShellyTest_Click(sender As Object, e As EventArgs) Handles Button_ShellyTest.Click
        TouchBeep()
        ' Queries the address typed in the editor, not the stored one, so a device can be checked
        ' before saving. The raw reply or error text is shown as it is.
        MsgboxOwn(BODownloadGETJSON("http://" & TextboxBTN_IPHTTP.Text & "/shelly", 4000), "Shelly Test", "OK", My.Resources.ShellyIcon_1_2_PM, False)
    End Sub

    ''' <summary>
    ''' Copies the editor into the slot being edited, reads its device once, saves smarthome.dat
    ''' and shows the result on the preview.
    ''' </summary>
    Private Sub ButtonTestAndSave_Click(sender As Object, e As EventArgs) Handles ButtonTestAndSave.Click
        TouchBeep()
        ' The channel text must convert with CInt even when the channel box is hidden.
        With SmartHomeButtons(LastButtonTag)
            .DeviceType = ComboBoxDEVTYPE.SelectedIndex
            .IP_HTTPURL = TextboxBTN_IPHTTP.Text
            .Kanal = CInt(ComboBoxDEVCHANNEL.Text)
            .buttontext = TextboxBTN_BIGText.Text
            If .DeviceType = 5 Then
                .ReoLinkLogin = TextboxBTN_SmallText.Text
                .ReoLinkPassword = TextboxBTN_Name.Text
            Else
                .buttonSubtext = TextboxBTN_SmallText.Text
                ' A name is stored only when publishing is chosen. Otherwise the slot's Name
                ' becomes empty.
                .Name = If(ComboBox_WebserverID.SelectedIndex = 1, TextboxBTN_Name.Text, "")
            End If
            .TemperaturAvailable = CheckBox_ShowTemp.Checked
            .TempperaturBig = CheckBox_ShowTempBig.Checked
            .SmartmeterAvailable = CheckBox_ShowSM.Checked
            .SmartmeterBig = CheckBox_ShowSMBig.Checked
            .aktiv = CheckBox_activate.Checked
            .SchaltenVerboten = CheckBox_Switchingvorbidden.Checked
            .Buttonicon = ComboBoxDEVICON.Text
            .Buttonfarbe = ComboBoxBTNColor.Text
            ' The counter is cleared so that old failures do not block the poll below or later
            ' switching.
            .ErrorCounter = 0
        End With
        ' Polling before saving lets values forced by polling, such as SchaltenVerboten for types
        ' 6 and 7 or a cleared SmartmeterAvailable, go into smarthome.dat together with the edited
        ' fields.
        LeseSmartHomeDatenAusSwitches(LastButtonTag)
        SpeichereSmartHome()
        ShowSmartHomePreviewButton(LastButtonTag)
        ButtonPreview.Refresh()
    End Sub

End Class
