''' <summary>
''' Polls up to three configured power-measurement devices over HTTP, turns each JSON reply into a
''' non-negative power figure and sums the results into a shared total.
''' ErmittleBalkonKraftwerksErtrag walks the three settings slots in order and calls
''' ErmittleBalkonKraftwerksErtrag_Generell once per slot. That function picks a URL and a JSON key
''' by device number and reports failures only through ErrorLog and the shared WebserverMessage. A
''' third shared value, Balcony_TempSOC, is set only by the device-13 branch, so the caller must
''' copy it right after each call and before resetting it. Any slot whose message starts with
''' "Device" marks the whole poll as a communication error.
''' </summary>
Module MDL_Balcon

    ''' <summary>
    ''' Each slot runs the same steps: clear the shared message and charge value, query the device
    ''' if both IP and device number are set, divide the result by 1000, and zero it when it is at
    ''' or below the display threshold. When a slot is not configured, its BalconyN_DCPower is not
    ''' assigned here, so it keeps whatever value it already held when the threshold test runs.
    ''' </summary>
    Public Sub ErmittleBalkonKraftwerksErtrag()
        '***************************************************************************************************
        '*** Festlegen, welcher Webserver abzufragen ist, was auszugeben ist
        '***************************************************************************************************
        BalkonFehler = False
        ' Reset before every slot so that a device type which reports no charge level leaves 0 in
        ' Balcony_SOC instead of the previous slot's value.
        Balcony_TempSOC = 0
        WebserverMessage = ""
        ' The function returns the raw figure and this line divides it by 1000, while the
        ' threshold test on the next line multiplies back to compare in the setting's own scale.
        If My.Settings.BalconiIP1 <> "" And My.Settings.BalconyDevice1 > 0 Then Balcony1_DCPower = ErmittleBalkonKraftwerksErtrag_Generell(My.Settings.BalconiIP1, My.Settings.BalconyDevice1) / 1000
        ' Example: a reading of 250 becomes 0.25 here; with SHOWBALCONYFROMWATT at 300, 0.25 *
        ' 1000 = 250 is at or below 300, so the slot counts as 0. A reading exactly equal to the
        ' threshold is also zeroed.
        If Balcony1_DCPower * 1000 <= My.Settings.SHOWBALCONYFROMWATT Then Balcony1_DCPower = 0
        Balcony_SOC(1) = Balcony_TempSOC
        ' Messages beginning with "Device" come from the "Device ... on" connection errors and
        ' from the "Device does not support energy measurement" case. The connection errors of
        ' device numbers 1 and 8 store the raw reply instead, so they only trip this flag if that
        ' reply itself starts with "Device".
        If WebserverMessage.StartsWith("Device") Then BalkonFehler = True
        Balcony_TempSOC = 0
        WebserverMessage = ""
        If My.Settings.BalconiIP2 <> "" And My.Settings.BalconyDevice2 > 0 Then Balcony2_DCPower = ErmittleBalkonKraftwerksErtrag_Generell(My.Settings.BalconiIP2, My.Settings.BalconyDevice2) / 1000
        If Balcony2_DCPower * 1000 <= My.Settings.SHOWBALCONYFROMWATT Then Balcony2_DCPower = 0
        Balcony_SOC(2) = Balcony_TempSOC
        If WebserverMessage.StartsWith("Device") Then BalkonFehler = True
        Balcony_TempSOC = 0
        WebserverMessage = ""
        If My.Settings.BalconiIP3 <> "" And My.Settings.BalconyDevice3 > 0 Then Balcony3_DCPower = ErmittleBalkonKraftwerksErtrag_Generell(My.Settings.BalconiIP3, My.Settings.BalconyDevice3) / 1000
        If Balcony3_DCPower * 1000 <= My.Settings.SHOWBALCONYFROMWATT Then Balcony3_DCPower = 0
        Balcony_SOC(3) = Balcony_TempSOC
        If WebserverMessage.StartsWith("Device") Then BalkonFehler = True
        ' BalkonFehler is shared by all three slots, so the counter rises by at most one per poll,
        ' however many slots failed.
        If BalkonFehler Then BalconyCommErrors += 1
        ' Sum of the three slots after thresholding; unconfigured slots contribute the values they
        ' kept.
        Balcony_DCPower = Balcony1_DCPower + Balcony2_DCPower + Balcony3_DCPower
    End Sub

    ''' <summary>
    ''' Dispatches on Device through independent If blocks, each of which returns, so their order
    ''' does not matter. Each branch fetches the reply, rejects it on error text or when the
    ''' expected key name is missing, reads one value and returns its absolute value. Failures
    ''' return 0 and set WebserverMessage. Device numbers with no branch fall through to the final
    ''' Return 0 without touching WebserverMessage.
    ''' </summary>
    Public Function ErmittleBalkonKraftwerksErtrag_Generell(IP As String, Device As Integer) As Double
        '***************************************************************************************************
        '*** Einbinden der Balkonkraftwerke. Ziel ist es, möglichst viele unterschiedliche Geräte zu unterstützen
        '*** Actually supported
        '*** 1 - Shelly plug (1.8)
        '*** 2 - 4-channel Switch (2 channels: 0 and 1)
        '*** 3 - Shelly 3EM
        '*** 4 - Shelly Switch with PM
        '*** 5 - Shelly Plug S (2)
        '*** 6 - Shelly Plug US (2)
        '*** 7 - Shelly Plug UK (2)
        '*** 8 - Shelly 3EM Pro
        '*** 9 - Shelly 4-channel Switch (2 channels: 0 and 1)
        '*** 10 - Shelly 4-channel Switch (2 channels: 2 and 3)
        '*** 11 - Shelly Rollo Relais (2 channels: 0 and 1)
        '*** 12 - Shelly Rollo Relais (2 channels: 2 and 3)
        '*** 13 - Solar Edge, kein SHelly sondern Solar-Turm
        '*** 14 - Shelly Plus 1 PM
        '***************************************************************************************************
        Dim Message As String

        Dim dict As Dictionary(Of Object, Object)
        Dim jss As System.Web.Script.Serialization.JavaScriptSerializer
        ' An empty IP or device 0 yields 0 without any request and without setting
        ' WebserverMessage.
        If IP = "" Then Return 0
        If Device = 0 Then Return 0

        '***************************************************************************************************
        '*** Starting with 1
        '*** Report
        '***************************************************************************************************
        If Device = 1 Then

            ' Device 1 reads the /report endpoint and, unlike devices 2, 4, 5, 6, 7 and 8, does
            ' not treat a reply of exactly "500" as an error.
            Message = RendaLia.BODownloadGETJSON("http://" & IP & "/report", 1000)
            ' Errors are found by plain text search, so a reply containing "(404)" or "ERROR"
            ' anywhere counts as failed.
            If Message.Contains("(404)") Or
                Message.Contains("ERROR") Then
                ErrorLog("Balcony conn error " & IP)
                WebserverMessage = Message
                Return 0
            End If
            ' The presence test only searches for the text "relay", while the value read below
            ' comes from the top-level "power" key.
            If Message.Contains("relay") = False Then
                ErrorLog("Device does not support energy measurement: " & IP)
                WebserverMessage = "Device does not support energy measurement: " & IP
                Return 0
            End If
            jss = New System.Web.Script.Serialization.JavaScriptSerializer()
            dict = jss.Deserialize(Of Dictionary(Of Object, Object))(Message)
            Dim powervalue As Double
            ' The deserialized value is an Object, and assigning it to the Double converts it
            ' implicitly, so a JSON number such as 12.5 arrives as 12.5.
            powervalue = dict("power")
            ' The sign is dropped, as in every branch, so a reading of -180 is returned as 180 and
            ' the direction of flow is never reported.
            If powervalue < 0 Then powervalue = powervalue * -1
            Return powervalue
        End If

        '***************************************************************************************************
        '*** Starting with 8
        '*** Shelly 3EM Pro
        '***************************************************************************************************
        If Device = 8 Then

            ' Device 8 reads the combined "total_act_power" field of the EM status for id 0.
            Message = RendaLia.BODownloadGETJSON("http://" & IP & "/rpc/EM.GetStatus?id=0", 4000)
            If Message.Contains("(404)") Or
                Message.Contains("ERROR") Or
                Message = "500" Then
                ErrorLog("Balcony conn error " & IP)
                WebserverMessage = Message
                Return 0
            End If
            If Message.Contains("total_act_power") = False Then
                ErrorLog("Device does not support energy measurement: " & IP)
                WebserverMessage = "Device does not support energy measurement: " & IP
                Return 0
            End If
            jss = New System.Web.Script.Serialization.JavaScriptSerializer()
            dict = jss.Deserialize(Of Dictionary(Of Object, Object))(Message)
            Dim powervalue As Double
            powervalue = dict("total_act_power")
            If powervalue < 0 Then powervalue = powervalue * -1
            Return powervalue

        End If


        '***************************************************************************************************
        '*** Starting with 2
        '*** Shelly foru Gen2
        '***************************************************************************************************
        If Device = 2 Or Device = 4 Then

            ' Devices 2 and 4 share this request for switch id 0. Their connection-error text is
            ' prefixed "Device 2 on", which the caller counts as an error.
            Message = RendaLia.BODownloadGETJSON("http://" & IP & "/rpc/Switch.GetStatus?id=0", 4000)
            If Message.Contains("(404)") Or
                Message.Contains("ERROR") Or
                Message = "500" Then
                ErrorLog("Balcony conn error " & IP)
                WebserverMessage = "Device 2 on " & IP & ": " & Message
                Return 0
            End If
            If Message.Contains("apower") = False Then
                ErrorLog("Device does not support energy measurement: " & IP)
                WebserverMessage = "Device does not support energy measurement: " & IP
                Return 0
            End If
            jss = New System.Web.Script.Serialization.JavaScriptSerializer()
            dict = jss.Deserialize(Of Dictionary(Of Object, Object))(Message)
            Dim powervalue As Double
            powervalue = dict("apower")
            If powervalue < 0 Then powervalue = powervalue * -1
            Return powervalue
        End If

        '***************************************************************************************************
        '*** Shelly 4 channel Switch
        '*** Channel 2
        '***************************************************************************************************
        If Device = 5 Then

            ' Device 5 uses the same switch status call as devices 2 and 4 but with id 1, and
            ' devices 6 and 7 below use ids 2 and 3. All of them reuse the label "Device 2 on".
            Message = RendaLia.BODownloadGETJSON("http://" & IP & "/rpc/Switch.GetStatus?id=1", 4000)
            If Message.Contains("(404)") Or
                Message.Contains("ERROR") Or
                Message = "500" Then
                ErrorLog("Balcony conn error " & IP)
                WebserverMessage = "Device 2 on " & IP & ": " & Message
                Return 0
            End If
            If Message.Contains("apower") = False Then
                ErrorLog("Device does not support energy measurement: " & IP)
                WebserverMessage = "Device does not support energy measurement: " & IP
                Return 0
            End If
            jss = New System.Web.Script.Serialization.JavaScriptSerializer()
            dict = jss.Deserialize(Of Dictionary(Of Object, Object))(Message)
            Dim powervalue As Double
            powervalue = dict("apower")
            If powervalue < 0 Then powervalue = powervalue * -1
            Return powervalue
        End If

        '***************************************************************************************************
        '*** Shelly Plug S, US and UK are variations of the S device
        '*** 6 is the US variant, 7 is the UK variant, 5 the European variant
        '***************************************************************************************************

        If Device = 6 Then

            Message = RendaLia.BODownloadGETJSON("http://" & IP & "/rpc/Switch.GetStatus?id=2", 4000)
            If Message.Contains("(404)") Or
                Message.Contains("ERROR") Or
                Message = "500" Then
                ErrorLog("Balcony conn error " & IP)
                WebserverMessage = "Device 2 on " & IP & ": " & Message
                Return 0
            End If
            If Message.Contains("apower") = False Then
                ErrorLog("Device does not support energy measurement: " & IP)
                WebserverMessage = "Device does not support energy measurement: " & IP
                Return 0
            End If
            jss = New System.Web.Script.Serialization.JavaScriptSerializer()
            dict = jss.Deserialize(Of Dictionary(Of Object, Object))(Message)
            Dim powervalue As Double
            powervalue = dict("apower")
            If powervalue < 0 Then powervalue = powervalue * -1
            Return powervalue

        End If

        '***************************************************************************************************
        '*** Shelly Plug S, US and UK variants are variations of the S device
        '*** 6 is the US variant, 7 is the UK variant, 5 the European variant
        '***************************************************************************************************

        If Device = 7 Then

            Message = RendaLia.BODownloadGETJSON("http://" & IP & "/rpc/Switch.GetStatus?id=3", 4000)
            If Message.Contains("(404)") Or
                Message.Contains("ERROR") Or
                Message = "500" Then
                ErrorLog("Balcony conn error " & IP)
                WebserverMessage = "Device 2 on " & IP & ": " & Message
                Return 0
            End If
            If Message.Contains("apower") = False Then
                ErrorLog("Device does not support energy measurement: " & IP)
                WebserverMessage = "Device does not support energy measurement: " & IP
                Return 0
            End If
            jss = New System.Web.Script.Serialization.JavaScriptSerializer()
            dict = jss.Deserialize(Of Dictionary(Of Object, Object))(Message)
            Dim powervalue As Double
            powervalue = dict("apower")
            If powervalue < 0 Then powervalue = powervalue * -1
            Return powervalue
        End If

        '***************************************************************************************************
        '*** Shelly 3EM
        '*** Gen 1 Device
        '***************************************************************************************************
        If Device = 3 Then

            ' Device 3 reads meter 0 of a Gen1-style endpoint, and a reply of "500" is not treated
            ' as an error here.
            Message = RendaLia.BODownloadGETJSON("http://" & IP & "/meter/0", 4000)
            If Message.Contains("(404)") Or
                Message.Contains("ERROR") Then
                ErrorLog("Balcony conn error " & IP)
                WebserverMessage = "Device 2 on " & IP & ": " & Message
                Return 0
            End If
            ' "power" is tested as a substring, so any reply containing the word passes; the
            ' dictionary lookup that follows still needs a top-level key named exactly "power".
            If Message.Contains("power") = False Then
                ErrorLog("Device does not support energy measurement: " & IP)
                WebserverMessage = "Device does not support energy measurement: " & IP
                Return 0
            End If
            jss = New System.Web.Script.Serialization.JavaScriptSerializer()
            dict = jss.Deserialize(Of Dictionary(Of Object, Object))(Message)
            Dim powervalue As Double
            powervalue = dict("power")
            If powervalue < 0 Then powervalue = powervalue * -1
            Return powervalue
        End If

        '***************************************************************************************************
        '*** Shelly Plug 1 PM
        '***************************************************************************************************
        If Device = 14 Then

            ' Device 14 reads the EM1 status for id 0 and uses its "act_power" key.
            Message = RendaLia.BODownloadGETJSON("http://" & IP & "/rpc/EM1.GetStatus?id=0", 4000)
            If Message.Contains("(404)") Or
                Message.Contains("ERROR") Then
                ErrorLog("Balcony conn error " & IP)
                WebserverMessage = "Device 2 on " & IP & ": " & Message
                Return 0
            End If
            If Message.Contains("act_power") = False Then
                ErrorLog("Device does not support energy measurement: " & IP)
                WebserverMessage = "Device does not support energy measurement: " & IP
                Return 0
            End If
            jss = New System.Web.Script.Serialization.JavaScriptSerializer()
            dict = jss.Deserialize(Of Dictionary(Of Object, Object))(Message)
            Dim powervalue As Double
            powervalue = dict("act_power")
            If powervalue < 0 Then powervalue = powervalue * -1
            Return powervalue

        End If

        '***************************************************************************************************
        '*** Shelly 4 channel Switch
        '*** Channels 0 and 1
        '***************************************************************************************************
        If Device = 9 Or Device = 10 Then
            ' Device 9 queries id 0 and device 10 queries id 1; the reply is parsed by hand
            ' instead of being deserialized.
            Dim ChannelValue As String = "0"
            If Device = 10 Then ChannelValue = "1"
            Message = RendaLia.BODownloadGETJSON("http://" & IP & "/rpc/Shelly.GetStatus?id=" & ChannelValue, 4000)
            If Message.Contains("(404)") Or
                Message.Contains("ERROR") Then
                ErrorLog("Balcony conn error " & IP)
                WebserverMessage = "Device 1 on " & IP & ": " & Message
                Return 0
            End If
            If Message.Contains("apower") = False Then
                ErrorLog("Device does not support energy measurement: " & IP)
                WebserverMessage = "Device does not support energy measurement: " & IP
                Return 0
            End If

            Dim StartPos As Integer
            Dim StrAnfang As String
            Dim StrLaenge As String
            ' InStr is 1-based. For the reply {"apower":12.5,"x":1} (length 21), "apower" starts
            ' at position 3, and the 8 characters apower": end at position 10 = StartPos + 7.
            ' Right therefore keeps the last 21 - 3 - 7 = 11 characters: 12.5,"x":1}. Only the
            ' first occurrence of "apower" in the reply is used.
            StartPos = InStr(Message, "apower")
            StrAnfang = Right(Message, Message.Length - StartPos - 7)
            StartPos = InStr(StrAnfang, ",")
            Dim powervalue As Double
            ' Everything before the next comma is the number: the comma at position 5 of
            ' 12.5,"x":1} gives Left(..., 4) = "12.5", which is then trimmed of spaces.
            StrLaenge = Trim(Left(StrAnfang, StartPos - 1))
            ' The conversion below follows the current culture, so the dot is replaced by that
            ' culture's decimal separator.
            StrLaenge = StrLaenge.Replace(".", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
            ' This is an implicit String-to-Double conversion; with a culture whose decimal
            ' separator is a comma, the replaced text "12,5" converts to 12.5.
            powervalue = StrLaenge
            If powervalue < 0 Then powervalue = powervalue * -1
            Return powervalue
        End If

        '***************************************************************************************************
        '*** Shelly 4 channel Switch
        '*** Channels 0 and 1
        '***************************************************************************************************
        If Device = 11 Or Device = 12 Then
            Dim ChannelValue As String = "0"
            If Device = 12 Then ChannelValue = "1"
            ' Devices 11 and 12 read emeter 0 and emeter 1 of the same address and use its "power"
            ' key.
            Message = RendaLia.BODownloadGETJSON("http://" & IP & "/emeter/" & ChannelValue, 4000)
            If Message.Contains("(404)") Or
                Message.Contains("ERROR") Then
                ErrorLog("Balcony conn error " & IP)
                WebserverMessage = "Device on " & IP & ": " & Message
                Return 0
            End If
            If Message.Contains("power") = False Then
                ErrorLog("Device does not support energy measurement: " & IP)
                WebserverMessage = "Device does not support energy measurement: " & IP
                Return 0
            End If
            jss = New System.Web.Script.Serialization.JavaScriptSerializer()
            dict = jss.Deserialize(Of Dictionary(Of Object, Object))(Message)
            Dim powervalue As Double
            powervalue = dict("power")
            If powervalue < 0 Then powervalue = powervalue * -1
            Return powervalue
        End If

        '***************************************************************************************************
        '*** Solar Edge, kein SHelly sondern Solar-Turm
        '***************************************************************************************************
        If Device = 13 Then

            ' Device 13 reads the /all endpoint, which also supplies the battery charge level.
            Message = RendaLia.BODownloadGETJSON("http://" & IP & "/all", 4000)
            If Message.Contains("(404)") Or
                Message.Contains("ERROR") Then
                ErrorLog("Balcony conn error " & IP)
                WebserverMessage = "Device on " & IP & ": " & Message
                Return 0
            End If
            If Message.Contains("Inverter_InputPower") = False Then
                ErrorLog("Device does not support energy measurement: " & IP)
                WebserverMessage = "Device does not support energy measurement: " & IP
                Return 0
            End If

            Dim dictTurm As Dictionary(Of Object, Object)
            Dim jssTurm As System.Web.Script.Serialization.JavaScriptSerializer
            Dim powervalue As Double

            jssTurm = New System.Web.Script.Serialization.JavaScriptSerializer()
            dictTurm = jssTurm.Deserialize(Of Dictionary(Of Object, Object))(Message)
            ' BatterySOC passes through CDbl and then CInt, which rounds half to even, so 57.5
            ' becomes 58 and 56.5 becomes 56. The caller copies this value into Balcony_SOC for
            ' the slot.
            Balcony_TempSOC = CInt(CDbl(dictTurm("BatterySOC")))
            powervalue = dictTurm("Inverter_InputPower")
            ' Readings above 150 are set to 0 before scaling, so this branch never reports more
            ' than 150 in the device's own scale.
            If powervalue > 150 Then powervalue = 0
            ' Multiplied by 1000 so the caller's division by 1000 restores the device's figure:
            ' 0.42 becomes 420 here, returns to 0.42 in the caller, and 420 is what gets compared
            ' against the threshold.
            powervalue = powervalue * 1000
            If powervalue < 0 Then powervalue = powervalue * -1
            Return powervalue
        End If
        ' Reached only for device numbers that have no branch, which is anything other than 1 to
        ' 14.
        Return 0
    End Function

End Module
