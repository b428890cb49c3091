' Polls up to three inverters over HTTP and adds their readings into shared totals for PV power,
' grid power and daily and total yield. Each of the three fetch subs reads one configured address,
' cuts the Site object out of the response text by string search and deserializes only that
' fragment. The first one also reads house load, battery power, state of charge and battery mode.
' HoleAlleDatenVonFronius must call them in order, because the second and third add their PV power
' onto the house load left by the first when FRONIUSLOAD is 1. A call that fails before the Site
' object is parsed counts an error and leaves that inverter's previous values in place.
Imports System.Web.Script.Serialization
Imports GARBENIX.uno.MDL_Hauptmodul
Module MDL_Fronius

    Public Global_Fronius_rel_Autonomy As Double
    Public Global_Fronius_rel_SelfConsumption As Double
    ''' <summary>
    ''' Last house load read from the first inverter, kept so the total can be rebuilt from it on
    ''' each poll.
    ''' </summary>
    Private Fronius_Hauslast_Basis As Double

    Sub HoleAlleDatenVonFronius()
        ' If the first inverter's call fails, this reset keeps inverters 2 and 3 from adding their
        ' PV power onto an already summed load on every poll.
        If My.Settings.FRONIUSLOAD = 1 Then Inverter_Hauslast = Fronius_Hauslast_Basis
        If My.Settings.InverterIP1 <> "" Then HoleDatenVonFroniusAPI_1()
        If My.Settings.InverterIP2 <> "" Then HoleDatenVonFroniusAPI_2()
        If My.Settings.InverterIP3 <> "" Then HoleDatenVonFroniusAPI_3()

        ' An inverter whose call failed contributes its last successful readings to these sums.
        Inverter_DCPower = Inverter1_DCPower + Inverter2_DCPower + Inverter3_DCPower
        Inverter_ActivePower = Inverter1_ActivePower + Inverter2_ActivePower + Inverter3_ActivePower
        Inverter_Grid = Inverter1_Grid + Inverter2_Grid + Inverter3_Grid
        Yield_Today = Yield1_Today + Yield2_Today + Yield3_Today
        Yield_Total = Yield1_Total + Yield2_Total + Yield3_Total
    End Sub
    Sub HoleDatenVonFroniusAPI_1()
        Dim web_string As String

        Dim _startTZ As Integer
        Dim _endTZ As Integer
        Dim strJSON As String

        ' A setting beginning with http is used as the full URL; otherwise it is taken as a host
        ' and the power-flow path is appended.
        If My.Settings.InverterIP1.StartsWith("http") Then
            web_string = RendaLia.BODownloadGETJSON(My.Settings.InverterIP1, 4000)
        Else
            web_string = RendaLia.BODownloadGETJSON("http://" & My.Settings.InverterIP1 & "/solar_api/v1/GetPowerFlowRealtimeData.fcgi", 4000)
        End If
        ' The helper's result is checked only as text: 404 or ERROR anywhere in it counts as a
        ' failed call.
        If web_string.Contains("(404)") Or web_string.Contains("ERROR") Then
            WebserverMessage = "Error calling Fronius API on " & My.Settings.InverterIP1
            FroniusCommErrors = FroniusCommErrors + 1
            Exit Sub
        End If

        ' With spaces removed and double quotes turned into single quotes, the search strings
        ' below such as Site':{ match however the response was formatted.
        web_string = web_string.Replace(" ", "")
        web_string = web_string.Replace(Chr(34), "'")

        'SITE ######################################################
        strJSON = ""
        _startTZ = InStr(web_string, "Site':{")
        If _startTZ = 0 Then
            ErrorLog("Error searching for site in Fronius API")
            FroniusCommErrors = FroniusCommErrors + 1
            Exit Sub
        End If

        ' InStr is 1-based and points at the S of Site':{; dropping _startTZ + 5 characters leaves
        ' the text starting at the opening brace.
        strJSON = Right(web_string, web_string.Length - _startTZ - 5)
        ' The fragment ends at the first }, so it is the whole Site object only while that object
        ' has no nested object.
        _endTZ = InStr(strJSON, "}")
        strJSON = Trim(Left(strJSON, _endTZ))

        strJSON = strJSON.Replace("null", "0")
        Dim js = New JavaScriptSerializer()
        Dim dict = js.Deserialize(Of Dictionary(Of Object, Object))(strJSON)
        Global_Fronius_rel_Autonomy = dict("rel_Autonomy").ToString
        Global_Fronius_rel_SelfConsumption = dict("rel_SelfConsumption").ToString


        ' Values are divided by 1000, so an E_Day of 12345 becomes 12.345; grid power is also
        ' negated, so a P_Grid of -2500 becomes 2.5.
        Yield1_Total = CDbl(dict("E_Total")) / 1000
        Yield1_Today = CDbl(dict("E_Day")) / 1000
        Inverter1_Grid = (CDbl(dict("P_Grid")) * -1) / 1000
        Inverter1_DCPower = CDbl(dict("P_PV")) / 1000
        Inverter1_ActivePower = CDbl(dict("P_PV")) / 1000

        ' Load and battery power are negated after scaling, so a P_Load of -1500 gives 1.5; the
        ' load is also kept as the base for later resets.
        Inverter_Hauslast = dict("P_Load").ToString / 1000 * -1
        Fronius_Hauslast_Basis = Inverter_Hauslast
        Batterieladeleistung = dict("P_Akku").ToString / 1000 * -1
        ' BackupMode is read only when present, so otherwise FroniusBackupMode keeps its earlier
        ' value.
        If strJSON.Contains("BackupMode") Then FroniusBackupMode = dict("BackupMode")

        ' A scaled PV value above 400 is replaced with 0.01; inverters 2 and 3 apply the same
        ' bound.
        If Inverter1_DCPower > 400 Then Inverter1_DCPower = 0.01
        If Inverter1_ActivePower > 400 Then Inverter1_ActivePower = 0.01


        ' SOC is searched in the whole response, not only in Site, so its first occurrence is
        ' used.
        _startTZ = InStr(web_string, "SOC':")
        If _startTZ = 0 Then
            ErrorLog("Error searching for Inverter's SOC in Fronius API")
            FroniusCommErrors = FroniusCommErrors + 1
            Exit Sub
        End If

        ' Dropping _startTZ + 4 characters removes the key up to its colon, leaving the number.
        strJSON = Right(web_string, web_string.Length - _startTZ - 4)
        _endTZ = InStr(strJSON, "}")
        ' Everything up to the next } is kept, so SOC must be the last member of its object. The
        ' point then becomes the culture's decimal separator: 85.5 turns into 85,5 in German.
        strJSON = Trim(Left(strJSON, _endTZ - 1))
        strJSON = strJSON.Replace("null", "0")
        strJSON = strJSON.Replace(".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)

        Battery_SOC = strJSON

        ' Responses without Battery_Mode end here without counting an error.
        If web_string.Contains("Battery_Mode") = False Then Exit Sub
        _startTZ = InStr(web_string, "Battery_Mode':")
        If _startTZ = 0 Then
            ErrorLog("Error searching for Inverter's Battery_mode in Fronius API")
            FroniusCommErrors = FroniusCommErrors + 1
            Exit Sub
        End If

        ' Dropping _startTZ + 14 characters skips the key, its colon and the opening quote, and
        ' the value is then cut at the next single quote.
        strJSON = Right(web_string, web_string.Length - _startTZ - 14)
        _endTZ = InStr(strJSON, "'")
        strJSON = Trim(Left(strJSON, _endTZ - 1))
        strJSON = strJSON.Replace("null", "0")
        ' Unlike SOC, points become commas here whatever the current culture is.
        strJSON = strJSON.Replace(".", ",")
        ModbusBatteryWorkingModeString = strJSON

    End Sub
    ''' <summary>
    ''' Same request and Site parsing as the first inverter, but only yields, grid power and PV
    ''' power are taken; load, battery and SOC come from the first inverter alone.
    ''' </summary>
    Sub HoleDatenVonFroniusAPI_2()
        Dim web_string As String
        Dim _startTZ As Integer
        Dim _endTZ As Integer
        Dim strJSON As String

        If My.Settings.InverterIP2.StartsWith("http") Then
            web_string = RendaLia.BODownloadGETJSON(My.Settings.InverterIP2, 4000)
        Else
            web_string = RendaLia.BODownloadGETJSON("http://" & My.Settings.InverterIP2 & "/solar_api/v1/GetPowerFlowRealtimeData.fcgi", 4000)
        End If
        If web_string.Contains("(404)") Or web_string.Contains("ERROR") Then
            WebserverMessage = "Error calling Fronius API on " & My.Settings.InverterIP2
            FroniusCommErrors = FroniusCommErrors + 1
            Exit Sub
        End If

        web_string = web_string.Replace(" ", "")
        web_string = web_string.Replace(Chr(34), "'")

        'SITE ######################################################
        strJSON = ""
        _startTZ = InStr(web_string, "Site':{")
        If _startTZ = 0 Then
            ErrorLog("Error searching for site in Fronius API")
            FroniusCommErrors = FroniusCommErrors + 1
            Exit Sub
        End If

        strJSON = Right(web_string, web_string.Length - _startTZ - 5)
        _endTZ = InStr(strJSON, "}")
        strJSON = Trim(Left(strJSON, _endTZ))

        strJSON = strJSON.Replace("null", "0")
        Dim js = New JavaScriptSerializer()
        Dim dict = js.Deserialize(Of Dictionary(Of Object, Object))(strJSON)

        Yield2_Total = CDbl(dict("E_Total")) / 1000
        Yield2_Today = CDbl(dict("E_Day")) / 1000
        Inverter2_Grid = (CDbl(dict("P_Grid")) * -1) / 1000

        Inverter2_DCPower = CDbl(dict("P_PV")) / 1000
        Inverter2_ActivePower = CDbl(dict("P_PV")) / 1000

        If Inverter2_DCPower > 400 Then Inverter2_DCPower = 0.01
        If Inverter2_ActivePower > 400 Then Inverter2_ActivePower = 0.01

        ' A load of 1.5 plus this inverter's 2.0 of PV power gives 3.5.
        If My.Settings.FRONIUSLOAD = 1 Then Inverter_Hauslast = (Inverter_Hauslast + Inverter2_DCPower)
    End Sub
    ''' <summary>
    ''' Runs after the second inverter, so with FRONIUSLOAD 1 the house load ends as the first
    ''' inverter's load plus both PV values.
    ''' </summary>
    Sub HoleDatenVonFroniusAPI_3()
        Dim web_string As String
        Dim _startTZ As Integer
        Dim _endTZ As Integer
        Dim strJSON As String

        If My.Settings.InverterIP3.StartsWith("http") Then
            web_string = RendaLia.BODownloadGETJSON(My.Settings.InverterIP3, 4000)
        Else
            web_string = RendaLia.BODownloadGETJSON("http://" & My.Settings.InverterIP3 & "/solar_api/v1/GetPowerFlowRealtimeData.fcgi", 4000)
        End If
        If web_string.Contains("(404)") Or web_string.Contains("ERROR") Then
            WebserverMessage = "Error calling Fronius API on " & My.Settings.InverterIP3
            FroniusCommErrors = FroniusCommErrors + 1
            Exit Sub
        End If

        web_string = web_string.Replace(" ", "")
        web_string = web_string.Replace(Chr(34), "'")

        'SITE ######################################################
        strJSON = ""
        _startTZ = InStr(web_string, "Site':{")
        If _startTZ = 0 Then
            ErrorLog("Error searching for site in Fronius API")
            FroniusCommErrors = FroniusCommErrors + 1
            Exit Sub
        End If

        strJSON = Right(web_string, web_string.Length - _startTZ - 5)
        _endTZ = InStr(strJSON, "}")
        strJSON = Trim(Left(strJSON, _endTZ))

        strJSON = strJSON.Replace("null", "0")
        Dim js = New JavaScriptSerializer()
        Dim dict = js.Deserialize(Of Dictionary(Of Object, Object))(strJSON)

        Yield3_Total = CDbl(dict("E_Total")) / 1000
        Yield3_Today = CDbl(dict("E_Day")) / 1000
        Inverter3_Grid = (CDbl(dict("P_Grid")) * -1) / 1000

        Inverter3_DCPower = CDbl(dict("P_PV")) / 1000
        Inverter3_ActivePower = CDbl(dict("P_PV")) / 1000

        If Inverter3_DCPower > 400 Then Inverter3_DCPower = 0.01
        If Inverter3_ActivePower > 400 Then Inverter3_ActivePower = 0.01
        If My.Settings.FRONIUSLOAD = 1 Then Inverter_Hauslast = (Inverter_Hauslast + Inverter3_DCPower)

    End Sub

End Module
