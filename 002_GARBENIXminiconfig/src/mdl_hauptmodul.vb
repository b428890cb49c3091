' Holds the config tool's shared state and the steps that turn it into a device configuration.
' Settings live in ConfigDaten(1): the load and save helpers write and read that record as binary
' files, and the three builder functions read the same record to produce key=value text for a
' Huawei inverter, a Fronius inverter or client mode. Transfer wraps the finished text in begin
' and end markers and writes it line by line over a serial port, pausing between lines with Warte.
' The HTTP helpers query a device's /all endpoint and up to five temperature sensors, and
' CheckTemperatureSensors stores the sensor readings in SensorTemperature.
Imports System
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.CompilerServices
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports System.Web

Module mdl_hauptmodul
    ''' <summary>
    ''' Transfer reads this right after calling FRM_Hauptform.ErstelleConfig, so it must hold the
    ''' finished configuration text by then.
    ''' </summary>
    Public ConfigContent As String

    ' structures for serial data
    <Serializable()> Public Structure SIM_struct
        Public Name As String
        Public SOC As Integer
        Public P_Grid As Double
        Public P_Load As Double
        Public P_PV As Double
        Public E_Total As Double
        Public E_Day As Double
    End Structure
    ''' <summary>
    ''' Several Integer fields act as flags that the builders compare with 1, for example
    ''' BatteryInstalled, SmartMeterInstalled, Webserver and GOEVAR. BinaryFormatter stores the
    ''' fields by name, so renaming, removing or adding fields can stop an older tempconfig.dat from
    ''' deserializing. LadeTempConfig hides that failure and leaves the current values in place.
    ''' </summary>
    <Serializable()> Public Structure Config_struct
        Public IsFronius As Boolean
        Public wifi_ssid As String
        Public wifi_password As String
        Public Title As String
        Public Language As Integer
        Public LCDBrightness As Integer
        Public DisableBeep As Integer
        Public Webserver As Integer
        Public Huawei_IP1 As String
        Public Huawei_IP2 As String
        Public Huawei_IP3 As String
        Public Huawei_IP4 As String
        Public Huawei_ID1 As Integer
        Public Huawei_ID2 As Integer
        Public BatteryInstalled As Integer
        Public SmartMeterInstalled As Integer
        Public Fronius_IP As String
        Public BalconyIP As String
        Public BalconyType As Integer
        Public BalconyLabel As String
        Public ClientIP As String
        Public ClientType As Integer
        Public GARBENIXAppLogin As String
        Public GARBENIXAppPassword As String
        Public TemperatureIP1 As String
        Public TemperatureIP2 As String
        Public TemperatureIP3 As String
        Public TemperatureIP4 As String
        Public TemperatureIP5 As String
        Public TemperatureLabel1 As String
        Public TemperatureLabel2 As String
        Public TemperatureLabel3 As String
        Public TemperatureLabel4 As String
        Public TemperatureLabel5 As String
        Public SP_SwitchIP As String
        Public SP_Type As Integer
        Public SP_Mode As Integer
        Public SP_ON As Integer
        Public SP_Off As Integer
        Public GOE_Ampere As Integer
        Public GOE_Phases As Integer
        Public GOE_FRC As Integer
        Public DISABLELED As Integer
        Public Balcony2IP As String
        Public Balcony2Type As Integer
        Public GOEVAR As Integer
        Public Fronius2_IP As String
        Public Fronius3_IP As String
    End Structure
    ''' <summary>
    ''' Two elements, indices 0 and 1. Every read and write in this module uses index 1 only.
    ''' </summary>
    Public ConfigDaten(1) As Config_struct
    ''' <summary>
    ''' Four elements, indices 0 to 3. The array is saved and loaded as a whole.
    ''' </summary>
    Public SimDaten(3) As SIM_struct

    ''' <summary>
    ''' Eight slots. CheckTemperatureSensors writes slots 1 to 5, one for each of TemperatureIP1 to
    ''' TemperatureIP5.
    ''' </summary>
    Public SensorTemperature(7) As Double

    ''' <summary>
    ''' Overwrites tempsim.dat in the current working directory. There is no Try block, so I/O or
    ''' serialization errors reach the caller.
    ''' </summary>
    Public Sub SchreibeTempSIM()
        Dim dateinamekomplett As String = "tempsim.dat"
        Dim file_stream1 As New FileStream(dateinamekomplett, FileMode.Create, FileAccess.Write)
        Serialize(file_stream1, SimDaten)
        file_stream1.Dispose()
    End Sub
    ''' <summary>
    ''' A missing file leaves SimDaten unchanged. Otherwise the loaded array replaces it completely,
    ''' so the array length comes from the file.
    ''' </summary>
    Public Sub LadeTempSIM()
        Dim dateinamekomplett As String = "tempsim.dat"
        If File.Exists(dateinamekomplett) = True Then
            Using file_stream1 As New FileStream(dateinamekomplett, FileMode.Open, FileAccess.Read)
                SimDaten = Deserialize(Of SIM_struct())(file_stream1)
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Same write as SchreibeTempSIM, but any failure is caught and silently ignored.
    ''' </summary>
    Public Sub SchreibeTempConfig()
        Try
            Dim dateinamekomplett As String = "tempconfig.dat"
            Dim file_stream1 As New FileStream(dateinamekomplett, FileMode.Create, FileAccess.Write)
            Serialize(file_stream1, ConfigDaten)
            file_stream1.Dispose()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' The file's existence is not checked first. A missing or unreadable file raises an error
    ''' inside the Try, and ConfigDaten keeps whatever it held before.
    ''' </summary>
    Public Sub LadeTempConfig()
        Try
            Dim dateinamekomplett As String = "tempconfig.dat"
            Using file_stream1 As New FileStream(dateinamekomplett, FileMode.Open, FileAccess.Read)
                ConfigDaten = Deserialize(Of Config_struct())(file_stream1)
            End Using
        Catch
        End Try
    End Sub

    ' Serialization/deserialization functions
    <Extension> Sub Serialize(ByVal fi As FileInfo, obj As Object)
        Using fs As FileStream = fi.Open(FileMode.Create)
            Serialize(fs, obj)
        End Using
    End Sub
    ''' <summary>
    ''' Every Serialize overload ends up here, and each call creates a new BinaryFormatter.
    ''' </summary>
    <Extension> Sub Serialize(ByVal strm As Stream, obj As Object)
        Dim binFmt As New BinaryFormatter
        binFmt.Serialize(strm, obj)
    End Sub
    ''' <summary>
    ''' Opens the file read-only and passes the stream to the stream overload.
    ''' </summary>
    <Extension> Function Deserialize(Of T)(ByVal fi As FileInfo) As T
        Using fs = fi.OpenRead
            Return Deserialize(Of T)(fs)
        End Using
    End Function
    ''' <summary>
    ''' CType throws InvalidCastException if the stored graph is not of type T, for example when
    ''' tempsim.dat is read as Config_struct().
    ''' </summary>
    <Extension> Function Deserialize(Of T)(ByVal strm As Stream) As T
        Return CType(New BinaryFormatter().Deserialize(strm), T)
    End Function

    ''' <summary>
    ''' Returns the raw JSON text. A response containing "(404)" or "ERROR" is returned unchanged
    ''' before parsing, so callers have to check for the same markers. The parse works as a format
    ''' check: text that is not JSON makes Deserialize throw, and the parsed dictionary itself is
    ''' not returned.
    ''' </summary>
    Public Function HoleDatenVomGARBENIXMini(ByVal BOPVMINI_IP As String) As String
        Dim value As String = RendaLia.BODownloadGETJSON("http://" + BOPVMINI_IP + "/all")
        If value.Contains("(404)") Or value.Contains("ERROR") Then Return value
        Dim Dic As Dictionary(Of Object, Object)
        Dim seriell As New System.Web.Script.Serialization.JavaScriptSerializer()
        Dic = seriell.Deserialize(Of Dictionary(Of Object, Object))(value)
        Return value
    End Function

    Public Sub CheckTemperatureSensors()
        Dim ret As String
        Dim Dic As Dictionary(Of Object, Object)
        Dim seriell As New System.Web.Script.Serialization.JavaScriptSerializer()
        Dim Temperaturliste(6) As String
        Temperaturliste(1) = ConfigDaten(1).TemperatureIP1
        Temperaturliste(2) = ConfigDaten(1).TemperatureIP2
        Temperaturliste(3) = ConfigDaten(1).TemperatureIP3
        Temperaturliste(4) = ConfigDaten(1).TemperatureIP4
        Temperaturliste(5) = ConfigDaten(1).TemperatureIP5
        ' Each slot is reset to 0 first. An empty IP therefore reads 0, a failed request reads 99,
        ' and any other sensor reads its reported value. Example: IP2 empty and IP3 answering with
        ' text containing ERROR gives slot 2 = 0 and slot 3 = 99.
        For n As Integer = 1 To 5
            SensorTemperature(n) = 0
            If Temperaturliste(n) = "" Then Continue For
            ret = RendaLia.BODownloadGETJSON("http://" + Temperaturliste(n) + "/report")
            If ret.Contains("(404)") Or ret.Contains("ERROR") Then
                SensorTemperature(n) = 99
                Continue For
            End If
            Dic = seriell.Deserialize(Of Dictionary(Of Object, Object))(ret)
            ' The value under the "temperature" key is converted implicitly to Double. If the key
            ' is missing, Item throws KeyNotFoundException.
            SensorTemperature(n) = Dic.Item("temperature")
        Next
    End Sub

    ''' <summary>
    ''' Builds the text line by line, each line a key=value pair ending in CRLF. Blank lines
    ''' separate the sections, and a header comment records the generation time from Now.
    ''' </summary>
    Public Function ErstelleHuaweiConfig() As String
        Dim config As String = "// ** GARBENIX.mini configuration file for Huawei SUN2000" + vbCrLf
        config = config + "// ** Generated with GARBENIX.mini config tool on " + Now.ToString + vbCrLf
        config = config + vbCrLf
        ' The inverter address is stored as four separate parts, and each part is written as it
        ' is.
        config = config + "IPPart1=" + ConfigDaten(1).Huawei_IP1 + vbCrLf
        config = config + "IPPart2=" + ConfigDaten(1).Huawei_IP2 + vbCrLf
        config = config + "IPPart3=" + ConfigDaten(1).Huawei_IP3 + vbCrLf
        config = config + "IPPart4=" + ConfigDaten(1).Huawei_IP4 + vbCrLf
        config = config + vbCrLf
        config = config + "ssid=" + ConfigDaten(1).wifi_ssid + vbCrLf
        config = config + "pass=" + ConfigDaten(1).wifi_password + vbCrLf
        config = config + vbCrLf
        config = config + "Huawei_Modbus_ID_Inverter1=" + ConfigDaten(1).Huawei_ID1.ToString + vbCrLf
        ' The battery and sensor Modbus ID reuses inverter 1's ID. The line is written when either
        ' the battery flag or the meter flag equals 1.
        If ConfigDaten(1).BatteryInstalled = 1 Or ConfigDaten(1).SmartMeterInstalled = 1 Then
            config = config + "Huawei_Modbus_ID_BattAndSensor=" + ConfigDaten(1).Huawei_ID1.ToString + vbCrLf
        End If
        ' An ID2 of 0 means there is no second inverter, so its line is left out.
        If Not ConfigDaten(1).Huawei_ID2 = 0 Then
            config = config + "Huawei_Modbus_ID_Inverter2=" + ConfigDaten(1).Huawei_ID2.ToString + vbCrLf
        End If
        If ConfigDaten(1).BatteryInstalled = 1 Then
            config = config + "LUNA2000=1" + vbCrLf
        Else
            config = config + "LUNA2000=0" + vbCrLf
        End If
        If ConfigDaten(1).SmartMeterInstalled = 1 Then
            config = config + "DTSU666=1" + vbCrLf
        Else
            config = config + "DTSU666=0" + vbCrLf
        End If
        config = config + vbCrLf
        ' In VB a Nothing string compares equal to "", so a balcony IP that was never set is
        ' skipped as well.
        If Not ConfigDaten(1).BalconyIP = "" Then
            config = config + "BalconyIP=" + ConfigDaten(1).BalconyIP + vbCrLf
            config = config + "BalconyMode=" + ConfigDaten(1).BalconyType.ToString + vbCrLf
            config = config + "BalconyLabel=" + ConfigDaten(1).BalconyLabel + vbCrLf
        End If
        If Not ConfigDaten(1).Balcony2IP = "" Then
            config = config + "Balcony2IP=" + ConfigDaten(1).Balcony2IP + vbCrLf
            config = config + "Balcony2Mode=" + ConfigDaten(1).Balcony2Type.ToString + vbCrLf
        End If
        ' Each sensor block is independent, has its own leading blank line and pairs the IP with
        ' its label. Example: if only IP3 is set, the output has only TemperatureIP3 and
        ' TemperatureLabel3.
        If Not ConfigDaten(1).TemperatureIP1 = "" Then
            config = config + vbCrLf
            config = config + "TemperatureIP1=" + ConfigDaten(1).TemperatureIP1 + vbCrLf
            config = config + "TemperatureLabel1=" + ConfigDaten(1).TemperatureLabel1 + vbCrLf
        End If
        If Not ConfigDaten(1).TemperatureIP2 = "" Then
            config = config + vbCrLf
            config = config + "TemperatureIP2=" + ConfigDaten(1).TemperatureIP2 + vbCrLf
            config = config + "TemperatureLabel2=" + ConfigDaten(1).TemperatureLabel2 + vbCrLf
        End If
        If Not ConfigDaten(1).TemperatureIP3 = "" Then
            config = config + vbCrLf
            config = config + "TemperatureIP3=" + ConfigDaten(1).TemperatureIP3 + vbCrLf
            config = config + "TemperatureLabel3=" + ConfigDaten(1).TemperatureLabel3 + vbCrLf
        End If
        If Not ConfigDaten(1).TemperatureIP4 = "" Then
            config = config + vbCrLf
            config = config + "TemperatureIP4=" + ConfigDaten(1).TemperatureIP4 + vbCrLf
            config = config + "TemperatureLabel4=" + ConfigDaten(1).TemperatureLabel4 + vbCrLf
        End If
        If Not ConfigDaten(1).TemperatureIP5 = "" Then
            config = config + vbCrLf
            config = config + "TemperatureIP5=" + ConfigDaten(1).TemperatureIP5 + vbCrLf
            config = config + "TemperatureLabel5=" + ConfigDaten(1).TemperatureLabel5 + vbCrLf
        End If
        config = config + vbCrLf
        ' IsServer is written only when enabled. When it is off, the key is absent rather than set
        ' to 0.
        If ConfigDaten(1).Webserver = 1 Then config = config + "IsServer=1" + vbCrLf
        config = config + vbCrLf
        ' The server address and type are added only when ClientIP is set.
        If Not ConfigDaten(1).ClientIP = "" Then
            config = config + "FromServer=" + ConfigDaten(1).ClientIP + vbCrLf
            config = config + "ServerType=" + ConfigDaten(1).ClientType.ToString + vbCrLf
            config = config + vbCrLf
        End If
        config = config + "LCDBrightness=" + ConfigDaten(1).LCDBrightness.ToString + vbCrLf
        config = config + vbCrLf
        config = config + "Title=" + ConfigDaten(1).Title + vbCrLf
        config = config + vbCrLf
        config = config + "Language=" + ConfigDaten(1).Language.ToString + vbCrLf
        config = config + vbCrLf
        config = config + "DISABLEBEEP=" + ConfigDaten(1).DisableBeep.ToString + vbCrLf
        config = config + vbCrLf
        config = config + "DISABLELED=" + ConfigDaten(1).DISABLELED.ToString + vbCrLf
        ' The credentials are written only when both values have more than 9 characters. Example:
        ' a 10-character login with a 9-character password writes neither.
        If ConfigDaten(1).GARBENIXAppLogin.Length > 9 And ConfigDaten(1).GARBENIXAppPassword.Length > 9 Then
            config = config + vbCrLf
            config = config + "AppLogin=" + ConfigDaten(1).GARBENIXAppLogin + vbCrLf
            config = config + "AppPassword=" + ConfigDaten(1).GARBENIXAppPassword + vbCrLf
        End If
        ' The switch block needs a switch IP. SP_Type 2 adds the three GOE keys, and GOEVAR
        ' appears only when it is 1. Example: SP_Type 2 with GOEVAR 0 writes GOEPHASES, GOEAMPERE
        ' and GOEFRC but no GOEVAR line.
        If Not ConfigDaten(1).SP_SwitchIP = "" Then
            config = config + vbCrLf
            config = config + "SWITCHIP=" + ConfigDaten(1).SP_SwitchIP + vbCrLf
            config = config + "SWITCHTYPE=" + ConfigDaten(1).SP_Type.ToString + vbCrLf
            config = config + "WORKINGMODE=" + ConfigDaten(1).SP_Mode.ToString + vbCrLf
            config = config + "SWITCHON=" + ConfigDaten(1).SP_ON.ToString + vbCrLf
            config = config + "SWITCHOFF=" + ConfigDaten(1).SP_Off.ToString + vbCrLf
            If ConfigDaten(1).SP_Type = 2 Then
                config = config + "GOEPHASES=" + ConfigDaten(1).GOE_Phases.ToString + vbCrLf
                config = config + "GOEAMPERE=" + ConfigDaten(1).GOE_Ampere.ToString + vbCrLf
                config = config + "GOEFRC=" + ConfigDaten(1).GOE_FRC.ToString + vbCrLf
                If ConfigDaten(1).GOEVAR = 1 Then config = config + "GOEVAR=1" + vbCrLf
            End If
        End If
        Return config
    End Function
    ''' <summary>
    ''' Shares most sections with the Huawei builder but uses different key names, including
    ''' uppercase SSID and PASS. It writes no switch block.
    ''' </summary>
    Public Function ErstelleFroniusConfig() As String
        Dim config As String = "// ** GARBENIX.mini configuration file for Fronius GEN24" + vbCrLf
        config = config + "// ** Generated with GARBENIX.mini config tool on " + Now.ToString + vbCrLf
        config = config + vbCrLf
        config = config + "FRONIUS_API_IP=" + ConfigDaten(1).Fronius_IP + vbCrLf
        ' The battery and smart meter flags are always written, as an explicit 0 or 1.
        If ConfigDaten(1).BatteryInstalled = 1 Then
            config = config + "FRONIUS_BATTERY_AVAILABLE=1" + vbCrLf
        Else
            config = config + "FRONIUS_BATTERY_AVAILABLE=0" + vbCrLf
        End If
        If ConfigDaten(1).SmartMeterInstalled = 1 Then
            config = config + "FRONIUS_SMARTMETER_AVAILABLE=1" + vbCrLf
        Else
            config = config + "FRONIUS_SMARTMETER_AVAILABLE=0" + vbCrLf
        End If
        ' The second and third inverter addresses are optional, and each is written only when set.
        If Not ConfigDaten(1).Fronius2_IP = "" Then
            config = config + "FRONIUS2_API_IP=" + ConfigDaten(1).Fronius2_IP + vbCrLf
        End If

        If Not ConfigDaten(1).Fronius3_IP = "" Then
            config = config + "FRONIUS3_API_IP=" + ConfigDaten(1).Fronius3_IP + vbCrLf
        End If
        config = config + vbCrLf
        config = config + "SSID=" + ConfigDaten(1).wifi_ssid + vbCrLf
        config = config + "PASS=" + ConfigDaten(1).wifi_password + vbCrLf
        config = config + vbCrLf
        If Not ConfigDaten(1).BalconyIP = "" Then
            config = config + "BalconyIP=" + ConfigDaten(1).BalconyIP + vbCrLf
            config = config + "BalconyMode=" + ConfigDaten(1).BalconyType.ToString + vbCrLf
            config = config + "BalconyLabel=" + ConfigDaten(1).BalconyLabel + vbCrLf
        End If
        If Not ConfigDaten(1).Balcony2IP = "" Then
            config = config + "Balcony2IP=" + ConfigDaten(1).Balcony2IP + vbCrLf
            config = config + "Balcony2Mode=" + ConfigDaten(1).Balcony2Type.ToString + vbCrLf
        End If
        If Not ConfigDaten(1).TemperatureIP1 = "" Then
            config = config + vbCrLf
            config = config + "TemperatureIP1=" + ConfigDaten(1).TemperatureIP1 + vbCrLf
            config = config + "TemperatureLabel1=" + ConfigDaten(1).TemperatureLabel1 + vbCrLf
        End If
        If Not ConfigDaten(1).TemperatureIP2 = "" Then
            config = config + vbCrLf
            config = config + "TemperatureIP2=" + ConfigDaten(1).TemperatureIP2 + vbCrLf
            config = config + "TemperatureLabel2=" + ConfigDaten(1).TemperatureLabel2 + vbCrLf
        End If
        If Not ConfigDaten(1).TemperatureIP3 = "" Then
            config = config + vbCrLf
            config = config + "TemperatureIP3=" + ConfigDaten(1).TemperatureIP3 + vbCrLf
            config = config + "TemperatureLabel3=" + ConfigDaten(1).TemperatureLabel3 + vbCrLf
        End If
        If Not ConfigDaten(1).TemperatureIP4 = "" Then
            config = config + vbCrLf
            config = config + "TemperatureIP4=" + ConfigDaten(1).TemperatureIP4 + vbCrLf
            config = config + "TemperatureLabel4=" + ConfigDaten(1).TemperatureLabel4 + vbCrLf
        End If
        If Not ConfigDaten(1).TemperatureIP5 = "" Then
            config = config + vbCrLf
            config = config + "TemperatureIP5=" + ConfigDaten(1).TemperatureIP5 + vbCrLf
            config = config + "TemperatureLabel5=" + ConfigDaten(1).TemperatureLabel5 + vbCrLf
        End If
        config = config + vbCrLf
        If ConfigDaten(1).Webserver = 1 Then config = config + "IsServer=1" + vbCrLf
        config = config + vbCrLf
        If Not ConfigDaten(1).ClientIP = "" Then
            config = config + "FromServer=" + ConfigDaten(1).ClientIP + vbCrLf
            config = config + "ServerType=" + ConfigDaten(1).ClientType.ToString + vbCrLf
            config = config + vbCrLf
        End If
        config = config + "LCDBrightness=" + ConfigDaten(1).LCDBrightness.ToString + vbCrLf
        config = config + vbCrLf
        config = config + "Title=" + ConfigDaten(1).Title + vbCrLf
        config = config + vbCrLf
        config = config + "Language=" + ConfigDaten(1).Language.ToString + vbCrLf
        config = config + vbCrLf
        config = config + "DISABLEBEEP=" + ConfigDaten(1).DisableBeep.ToString + vbCrLf
        config = config + vbCrLf
        config = config + "DISABLELED=" + ConfigDaten(1).DISABLELED.ToString + vbCrLf
        If ConfigDaten(1).GARBENIXAppLogin.Length > 9 And ConfigDaten(1).GARBENIXAppPassword.Length > 9 Then
            config = config + vbCrLf
            config = config + "AppLogin=" + ConfigDaten(1).GARBENIXAppLogin + vbCrLf
            config = config + "AppPassword=" + ConfigDaten(1).GARBENIXAppPassword + vbCrLf
        End If
        Return config
    End Function

    ''' <summary>
    ''' Adds Sekunden / 100000 to the current OLE Automation date, which counts in days, and polls
    ''' until that deadline passes. For example, 0.8 adds 0.000008. Each pass sleeps 1 ms and calls
    ''' DoEvents, so the form keeps repainting and handles events such as clicks during the wait.
    ''' </summary>
    Public Sub Warte(Sekunden As Double)
        Dim WarteMillisekunden = Sekunden / 100000
        Dim TimeOut As Double = Now.ToOADate + WarteMillisekunden
        Do While Now.ToOADate < TimeOut
            Threading.Thread.Sleep(1)
            Application.DoEvents()
        Loop
    End Sub
    ''' <summary>
    ''' Confirms with the user, regenerates the config, opens the serial port and sends the text
    ''' line by line, growing the progress panel after each step.
    ''' </summary>
    Public Sub Transfer()
        ' Answering No returns before the serial port is touched.
        Dim msg = MessageBox.Show("Are there 'NO CARD' and 'WAITING' messages on your GARBENIX.mini Display?", "transfering config file to your GARBENIX.mini", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If msg = DialogResult.No Then Exit Sub

        FRM_Comport.Panel_Progress.Width = 1
        FRM_Comport.Panel_Progress.Visible = True

        ' The main form regenerates the configuration here, before ConfigContent is read.
        FRM_Hauptform.ErstelleConfig()

        FRM_Hauptform.RichTextBox1.Visible = False
        FRM_Hauptform.Button_ClosePreview.Visible = False

        FRM_Comport.Panel_Progress.Width += 10

        ' The markers frame the payload. For example, content "A=1" is sent as //#BEGIN#, then
        ' A=1, then //#END#.
        Dim ConfigText As String = "//#BEGIN#" + vbCrLf + ConfigContent + vbCrLf + "//#END#"

        ' An already open port is closed so the new settings can be applied. The port name comes
        ' from My.Settings.Comport, and the line settings are 115200 baud, 8 data bits, no parity,
        ' one stop bit and no handshake.
        If FRM_Comport.SerialPort1.IsOpen Then FRM_Comport.SerialPort1.Close()
        FRM_Comport.SerialPort1.PortName = My.Settings.Comport
        FRM_Comport.SerialPort1.BaudRate = 115200 'RS232-Übertragungsgschwindigkeit
        FRM_Comport.SerialPort1.DataBits = 8 'Datenbits pro Zeichen
        FRM_Comport.SerialPort1.Parity = IO.Ports.Parity.None 'Kein Parity
        FRM_Comport.SerialPort1.StopBits = IO.Ports.StopBits.One 'Ein Stoppbit
        FRM_Comport.SerialPort1.Handshake = IO.Ports.Handshake.None
        FRM_Comport.SerialPort1.Encoding = System.Text.Encoding.Default
        FRM_Comport.SerialPort1.ReadTimeout = 10000
        FRM_Comport.SerialPort1.WriteBufferSize = 100000
        Try
            ' If the port cannot be opened, a message names the port and the transfer stops.
            FRM_Comport.SerialPort1.Open()
        Catch
            MsgBox("Serialport " + FRM_Comport.SerialPort1.PortName + " not available or blocked by an other application.")
            Exit Sub
        End Try


        FRM_Comport.Panel_Progress.Width += 10

        ' Shows the text length plus one. For example, 1000 characters display as 1001.
        FRM_Comport.Label_ZeichenFuerComm.Text = "Bytes to transfer to GARBENIX.mini: " + (ConfigText.Length + 1).ToString
        FRM_Comport.Label_ZeichenFuerComm.Visible = True

        Dim NächsteZeile As String = ""
        ' Splitting on vbLf leaves the vbCr from each vbCrLf at the end of every piece. With the
        ' default NewLine, WriteLine then appends a line feed, so each sent line ends in CR LF.
        Dim einzelzeilen() As String = ConfigText.Split(vbLf)
        For n As Integer = 0 To einzelzeilen.Count - 1
            ' Pieces that are empty after Trim are skipped. Each sent line widens the progress
            ' panel by 8 and is followed by Warte(0.8), which spaces the lines out on the wire.
            If Not Trim(einzelzeilen(n)) = "" Then
                FRM_Comport.SerialPort1.WriteLine(einzelzeilen(n))
                NächsteZeile += einzelzeilen(n)
                FRM_Comport.Panel_Progress.Width += 8
                Warte(0.8)
            End If
        Next
        ' Closing the port after the last line frees it for the next transfer or for other
        ' programs.
        FRM_Comport.SerialPort1.Close()
    End Sub
    ''' <summary>
    ''' Contains only the Wi-Fi settings, the server address and type, and the display options.
    ''' CallServerInterval is always written as 2, and no inverter keys are included.
    ''' </summary>
    Public Function ErstelleClientConfig() As String
        Dim config As String = "// ** GARBENIX.mini configuration file for client mode" + vbCrLf
        config = config + "// ** Generated with GARBENIX.mini config tool on " + Now.ToString + vbCrLf
        config = config + vbCrLf
        config = config + "ssid=" + ConfigDaten(1).wifi_ssid + vbCrLf
        config = config + "pass=" + ConfigDaten(1).wifi_password + vbCrLf
        config = config + vbCrLf
        config = config + "FromServer=" + ConfigDaten(1).ClientIP + vbCrLf
        config = config + "ServerType=" + ConfigDaten(1).ClientType.ToString + vbCrLf
        config = config + "CallServerInterval=2" + vbCrLf
        config = config + vbCrLf
        config = config + "LCDBrightness=" + ConfigDaten(1).LCDBrightness.ToString + vbCrLf
        config = config + vbCrLf
        config = config + "Title=" + ConfigDaten(1).Title + vbCrLf
        config = config + vbCrLf
        config = config + "Language=" + ConfigDaten(1).Language.ToString + vbCrLf
        config = config + vbCrLf
        config = config + "DISABLEBEEP=" + ConfigDaten(1).DisableBeep.ToString + vbCrLf
        config = config + vbCrLf
        config = config + "DISABLELED=" + ConfigDaten(1).DISABLELED.ToString + vbCrLf
        Return config
    End Function
End Module
