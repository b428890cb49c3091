Imports System.Net
Imports System.IO
Imports System.IO.Ports
Imports System.Security.Cryptography
Imports System.Threading
Imports Microsoft.Win32
Imports System.Management
Imports System.Web.Script.Serialization
Imports System.Math
Imports System.Net.Mail
Imports System.Runtime.CompilerServices
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization

Partial Module MDL_Hauptmodul


    ''' <summary>
    ''' Fills slots 1 to 8 of SmartHomeButtons with sample entries and leaves slot 0 and every slot
    ''' above 8 as they are, so the array must already be large enough; LadeSmarthome sizes it to 36
    ''' slots before calling this. Every sample has an empty IP_HTTPURL, and slots 4, 6, 7 and 8 get
    ''' no Name.
    ''' </summary>
    Public Sub ErstelleDemoSmartHomeButtons()
        SmartHomeButtons(1).Name = "Shelly PLUS Plug S"
        SmartHomeButtons(1).IP_HTTPURL = ""
        SmartHomeButtons(1).Kanal = 0
        SmartHomeButtons(1).DeviceType = 3
        SmartHomeButtons(1).aktiv = True
        SmartHomeButtons(1).buttontext = "Light master bedroom"
        SmartHomeButtons(1).buttonSubtext = ""
        SmartHomeButtons(1).Buttonfarbe = "Orange"
        SmartHomeButtons(1).eingeschaltet = True
        SmartHomeButtons(1).Buttonicon = "ShellyIcon_Plug"
        SmartHomeButtons(1).SmartmeterAvailable = True
        SmartHomeButtons(1).SmartmeterBig = True

        SmartHomeButtons(2).Name = "Shelly PRO 4 PM (0)"
        SmartHomeButtons(2).IP_HTTPURL = ""
        SmartHomeButtons(2).Kanal = 0
        SmartHomeButtons(2).DeviceType = 1
        SmartHomeButtons(2).aktiv = True
        SmartHomeButtons(2).buttontext = "Balcony plant"
        SmartHomeButtons(2).buttonSubtext = "FIX"
        SmartHomeButtons(2).Buttonfarbe = "Orangered"
        SmartHomeButtons(2).eingeschaltet = True
        SmartHomeButtons(2).Buttonicon = "ShellyIcon_4Pro"
        SmartHomeButtons(2).TemperaturAvailable = False
        SmartHomeButtons(2).SmartmeterAvailable = True
        SmartHomeButtons(2).SmartmeterBig = True
        SmartHomeButtons(2).SchaltenVerboten = True

        SmartHomeButtons(3).Name = "Shelly PRO 4 PM (1)"
        SmartHomeButtons(3).IP_HTTPURL = ""
        SmartHomeButtons(3).Kanal = 1
        SmartHomeButtons(3).DeviceType = 1
        SmartHomeButtons(3).aktiv = True
        SmartHomeButtons(3).buttontext = "Moodlight living room"
        SmartHomeButtons(3).buttonSubtext = "Living room"
        SmartHomeButtons(3).Buttonfarbe = "Orangered"
        SmartHomeButtons(3).eingeschaltet = False
        SmartHomeButtons(3).Buttonicon = "ShellyIcon_4Pro"
        SmartHomeButtons(3).TemperaturAvailable = True
        SmartHomeButtons(3).SmartmeterAvailable = True

        SmartHomeButtons(4).Kanal = 2
        SmartHomeButtons(4).DeviceType = 0
        SmartHomeButtons(4).aktiv = True
        SmartHomeButtons(4).buttontext = "Air bubbles on/off"
        SmartHomeButtons(4).buttonSubtext = "POOL"
        SmartHomeButtons(4).Buttonfarbe = "DodgerBlue"
        SmartHomeButtons(4).eingeschaltet = True
        SmartHomeButtons(4).Buttonicon = "GARBENIX_IMAGE_House"
        SmartHomeButtons(4).IP_HTTPURL = ""

        SmartHomeButtons(5).Name = "myStrom Wohnzimmer"
        SmartHomeButtons(5).IP_HTTPURL = ""
        SmartHomeButtons(5).Kanal = 0
        SmartHomeButtons(5).DeviceType = 2
        SmartHomeButtons(5).aktiv = True
        SmartHomeButtons(5).buttontext = "myStrom living room"
        SmartHomeButtons(5).buttonSubtext = "myStrom"
        SmartHomeButtons(5).Buttonfarbe = "Orangered"
        SmartHomeButtons(5).eingeschaltet = False
        SmartHomeButtons(5).Buttonicon = "myStrom"
        SmartHomeButtons(5).TemperaturAvailable = True
        SmartHomeButtons(5).SmartmeterAvailable = False
        SmartHomeButtons(5).TempperaturBig = True

        SmartHomeButtons(6).IP_HTTPURL = ""
        SmartHomeButtons(6).Kanal = 0
        SmartHomeButtons(6).DeviceType = 4
        SmartHomeButtons(6).aktiv = True
        SmartHomeButtons(6).buttontext = "Air condition"
        SmartHomeButtons(6).buttonSubtext = "DAIKIN"
        SmartHomeButtons(6).Buttonfarbe = "DodgerBlue"
        SmartHomeButtons(6).eingeschaltet = True
        SmartHomeButtons(6).Buttonicon = "GARBENIX_IMAGE_House"
        SmartHomeButtons(6).TemperaturAvailable = True
        SmartHomeButtons(6).SmartmeterAvailable = False

        SmartHomeButtons(7).IP_HTTPURL = ""
        SmartHomeButtons(7).Kanal = 0
        SmartHomeButtons(7).DeviceType = 1
        SmartHomeButtons(7).aktiv = True
        SmartHomeButtons(7).buttontext = "Shelly PLUS 1"
        SmartHomeButtons(7).buttonSubtext = ""
        SmartHomeButtons(7).Buttonfarbe = "DodgerBlue"
        SmartHomeButtons(7).eingeschaltet = True
        SmartHomeButtons(7).Buttonicon = "ShellyIcon_1_2"
        SmartHomeButtons(7).TemperaturAvailable = True
        SmartHomeButtons(7).SmartmeterAvailable = True

        SmartHomeButtons(8).IP_HTTPURL = ""
        SmartHomeButtons(8).Kanal = 1
        SmartHomeButtons(8).DeviceType = 1
        SmartHomeButtons(8).aktiv = True
        SmartHomeButtons(8).buttontext = "Shelly PLUS 2 (1)"
        SmartHomeButtons(8).buttonSubtext = ""
        SmartHomeButtons(8).Buttonfarbe = "DodgerBlue"
        SmartHomeButtons(8).eingeschaltet = True
        SmartHomeButtons(8).Buttonicon = "SHELLY12"
        SmartHomeButtons(8).TemperaturAvailable = True
        SmartHomeButtons(8).SmartmeterAvailable = True
    End Sub

    ''' <summary>
    ''' FormatNumber follows the current culture, so this passes only when 1234.56 with two decimals
    ''' formats as 1.234,56, with a dot for grouping and a comma for decimals; an English culture
    ''' gives 1,234.56 and fails. Application.Exit returns to its caller, so code after this call
    ''' still runs until the message loop ends.
    ''' </summary>
    Public Sub PruefeZahlenformat()
        Dim testWert As Double = 1234.56
        If FormatNumber(testWert, 2) <> "1.234,56" Then
            MsgboxOwn("Set the number format to '1,111.11' in the region settings." & vbCrLf & vbCrLf & "With a dot as a symbol for grouping digits and a comma as a decimal separator.", "Incorrect number format / region settings", "OK", My.Resources.ausrufezeichen, False)
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Writes the whole SmartHomeButtons array, slot 0 included, with BinaryFormatter.
    ''' FileMode.Create replaces any earlier file, and the folder c:/bopvuno must already exist.
    ''' Path.Combine with a single argument returns it unchanged.
    ''' </summary>
    Public Sub SpeichereSmartHome()
        Dim pfad As String = Path.Combine("c:/bopvuno/smarthome.dat")
        Dim fs As New FileStream(pfad, FileMode.Create, FileAccess.Write)
        Serialize(fs, SmartHomeButtons)
        fs.Dispose()
    End Sub

    Public Sub LadeSmarthome()
        Dim pfad As String = Path.Combine("c:/bopvuno/smarthome.dat")
        ' The array is resized to 36 empty slots before anything is read. A missing file therefore
        ' ends with the demo entries written to disk, and a file that fails to load leaves these
        ' empty slots in place.
        ReDim SmartHomeButtons(35)
        If Not File.Exists(pfad) Then
            ErstelleDemoSmartHomeButtons()
            SpeichereSmartHome()
        Else
            Dim fs As New FileStream(pfad, FileMode.Open, FileAccess.Read)
            ' A loaded array replaces the 36-slot one entirely, so its length is whatever was
            ' saved. Deserialize returns Nothing on any failure, which the next line guards
            ' against.
            Dim geladeneButtons As SmartHomeButtonsStruct() = Deserialize(Of SmartHomeButtonsStruct())(fs)
            If geladeneButtons IsNot Nothing Then SmartHomeButtons = geladeneButtons
            fs.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Opens the file with FileMode.Create, which truncates it, and disposes the stream once the
    ''' stream overload returns.
    ''' </summary>
    Public Sub Serialize(fi As FileInfo, obj As Object)
        Using fs As FileStream = fi.Open(FileMode.Create)
            Serialize(fs, obj)
        End Using
    End Sub

    Public Sub Serialize(strm As Stream, obj As Object)
        ' BinaryFormatter needs every type in the object graph to be marked serializable, and the
        ' SmartHomeButtonsStruct and SurePlusStruct arrays both go through here.
        Dim formatter As New BinaryFormatter()
        formatter.Serialize(strm, obj)
    End Sub

    ''' <summary>
    ''' Opens the file read-only and delegates to the stream overload, so the same error handling
    ''' applies.
    ''' </summary>
    Public Function Deserialize(Of T)(fi As FileInfo) As T
        Using fs As FileStream = fi.OpenRead()
            Return Deserialize(Of T)(fs)
        End Using
    End Function

    Public Function Deserialize(Of T)(strm As Stream) As T
        Dim ergebnis As T = Nothing
        ' Every exception is caught here, including a cast to the wrong T. The user sees one
        ' message box, and the caller gets Nothing, or the default value when T is a value type.
        Try
            Dim formatter As New BinaryFormatter()
            ergebnis = CType(formatter.Deserialize(strm), T)
        Catch ex As Exception
            MessageBox.Show("A file is damaged. Possibly a log file. Please delete the damaged log file and restart GARBENIX.uno. Usually it is the current one from today. Otherwise, look for a log file whose file size differs significantly from the others.", "File Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
        Return ergebnis
    End Function

    Public Sub SpeichereSurePlus()
        Dim pfad As String = Path.Combine("c:/bopvuno/sureplus.dat")
        Dim fs As New FileStream(pfad, FileMode.Create, FileAccess.Write)
        Serialize(fs, Sureplus)
        fs.Dispose()
    End Sub

    Public Sub LadeSurePlus()
        Dim pfad As String = Path.Combine("c:/bopvuno/sureplus.dat")
        ' With no file, 36 default entries are saved right away, so the next start loads them
        ' instead of recreating them. Unlike LadeSmarthome, no sample data is filled in.
        ReDim Sureplus(35)
        If Not File.Exists(pfad) Then
            SpeichereSurePlus()
        Else
            Dim fs As New FileStream(pfad, FileMode.Open, FileAccess.Read)
            Dim geladenesSureplus As SurePlusStruct() = Deserialize(Of SurePlusStruct())(fs)
            If geladenesSureplus IsNot Nothing Then Sureplus = geladenesSureplus
            fs.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Runs through Sureplus slots 1 to 5 only. A slot takes part when it has an IP, a DeviceType
    ''' above 0 and a SurePlusMode above 0. The mode decides the wanted state, the time window may
    ''' override it, and the minimum runtime may delay a switch-off before SchalteSurPlusSwitch
    ''' sends it.
    ''' </summary>
    Public Sub BerechneUndSchalteUeberschuss()
        For i As Integer = 1 To 5
            If Sureplus(i).IP <> "" And Sureplus(i).DeviceType > 0 And Sureplus(i).SurePlusMode > 0 Then
                Dim erlaubtVon, erlaubtBis As Date
                Select Case Sureplus(i).SurePlusMode
                    ' Hysteresis on Battery_SOC. With BattConditionOn 80 and BattConditionOff 40,
                    ' an SOC of 60 keeps whatever state the slot had, 85 turns it on and 35 turns
                    ' it off.
                    Case 1
                        If Battery_SOC >= Sureplus(i).BattConditionOn Then Sureplus(i).IstEingeschaltet = True
                        If Battery_SOC <= Sureplus(i).BattConditionOff Then Sureplus(i).IstEingeschaltet = False
                        If Not My.Settings.BatteryAvailable Then Sureplus(i).IstEingeschaltet = False
                    Case 2
                        ' Compares against Inverter_DCPower, which the SMA poll fills in kW. For
                        ' example, 5.2 kW of DC power with EnergyRequiredDC 3 gives 2.2 > 0, so
                        ' the slot turns on, while exactly equal values turn it off.
                        If Inverter_DCPower - Sureplus(i).EnergyRequiredDC > 0 Then
                            Sureplus(i).IstEingeschaltet = True
                        Else
                            Sureplus(i).IstEingeschaltet = False
                        End If
                    Case 3
                        ' The slot turns on only when Inverter_Grid is above EnergyRequiredGrid,
                        ' and without a smartmeter it is forced off.
                        If Inverter_Grid - Sureplus(i).EnergyRequiredGrid > 0 Then
                            Sureplus(i).IstEingeschaltet = True
                        Else
                            Sureplus(i).IstEingeschaltet = False
                        End If
                        If Not My.Settings.SmartmeterAvailable Then Sureplus(i).IstEingeschaltet = False
                    Case 4
                        Sureplus(i).IstEingeschaltet = True
                    Case 5
                        ' This is an hour index counted from the start of the year and used
                        ' directly as the EPEX index. On day 32 at 14:00 it is 32*24+14 = 782.
                        Dim stunde As Integer = Now.DayOfYear * 24 + Now.Hour
                        ' A ranking of 0 never switches on. With PriceRanking 5, rankings 1 to 4
                        ' switch on and rankings of 5 or higher switch off.
                        If EPEX(stunde).ranking < Sureplus(i).PriceRanking And Not EPEX(stunde).ranking = 0 Then
                            Sureplus(i).IstEingeschaltet = True
                        Else
                            Sureplus(i).IstEingeschaltet = False
                        End If
                End Select

                ' Window bounds must be exactly five characters, such as 07:30; anything else
                ' widens the window to the whole day. A five-character value that is not a valid
                ' time makes DateTime.Parse throw.
                If Sureplus(i).AllowedFrom.Length <> 5 Then Sureplus(i).AllowedFrom = "00:00"
                If Sureplus(i).AllowedTo.Length <> 5 Then Sureplus(i).AllowedTo = "23:59"
                ' Both bounds use today's date, and the end gets :59 seconds, so an end of 22:30
                ' allows until 22:30:59. A window such as 22:00 to 06:00 has its end before its
                ' start, so it never contains the current time.
                erlaubtVon = DateTime.Parse(Now.ToString("yyyy-MM-dd ", Globalization.CultureInfo.InvariantCulture) & Sureplus(i).AllowedFrom & ":00", Globalization.CultureInfo.InvariantCulture)
                erlaubtBis = DateTime.Parse(Now.ToString("yyyy-MM-dd ", Globalization.CultureInfo.InvariantCulture) & Sureplus(i).AllowedTo & ":59", Globalization.CultureInfo.InvariantCulture)

                ' With the setting at 1, the default written by ErstelleNeueConfigDatei, a slot
                ' outside its window is left alone: no command is sent and LastSwitchOnTime is not
                ' updated, although IstEingeschaltet keeps the value the mode just computed. With
                ' any other value the slot is forced off and handled below.
                If (Now < erlaubtVon Or Now > erlaubtBis) And My.Settings.DISABLESUREPLUSSOUTSIDETIMES = 1 Then Continue For
                If Now < erlaubtVon Or Now > erlaubtBis Then Sureplus(i).IstEingeschaltet = False

                ' A wanted on state sends the on command on every call and refreshes
                ' LastSwitchOnTime, which is the time the minimum runtime counts from.
                If Sureplus(i).IstEingeschaltet Then
                    Sureplus(i).LastSwitchOnTime = Now
                    SchalteSurPlusSwitch(i)
                Else
                    ' A switch-on time older than one day is moved to now, so the off command is
                    ' then held back for MinimumRuntime minutes from this call.
                    If Sureplus(i).LastSwitchOnTime < Now.AddDays(-1) Then Sureplus(i).LastSwitchOnTime = Now
                    ' With MinimumRuntime 30 and a last switch-on at 10:00, a call at 10:20 keeps
                    ' the slot on without sending anything, and a call at 10:31 sends off. The off
                    ' command is then repeated on every later call.
                    If Sureplus(i).LastSwitchOnTime.AddMinutes(Sureplus(i).MinimumRuntime) < Now Then
                        SchalteSurPlusSwitch(i)
                    Else
                        Sureplus(i).IstEingeschaltet = True
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sends the state in IstEingeschaltet to one Sureplus device. The request format depends on
    ''' DeviceType, and each result updates ConnectionErrors.
    ''' </summary>
    Public Sub SchalteSurPlusSwitch(SurePlusIndex As Integer)
        ' An IP that is blank or shorter than 9 characters is skipped without counting an error.
        If Trim(Sureplus(SurePlusIndex).IP) = "" Or Sureplus(SurePlusIndex).IP.Length < 9 Then Return
        ' After more than 10 failures in a row nothing is sent. Only a successful request resets
        ' the count, so the slot stays silent while the count remains above 10.
        If Sureplus(SurePlusIndex).ConnectionErrors > 10 Then Return

        Dim antwort As String
        Select Case Sureplus(SurePlusIndex).DeviceType
            ' DeviceType 0 sends nothing.
            Case 0

            Case 1
                If Sureplus(SurePlusIndex).IstEingeschaltet Then
                    ' Kanal selects the relay number in the path. A reply of exactly 500, or one
                    ' containing ERROR, counts as a failure, and any other reply resets the count
                    ' to 0.
                    antwort = RendaLia.BODownloadGETJSON("http://" & Sureplus(SurePlusIndex).IP & "/relay/" & Sureplus(SurePlusIndex).Kanal.ToString() & "?turn=on", 1000)
                    If antwort = "500" Or antwort.Contains("ERROR") Then
                        Sureplus(SurePlusIndex).ConnectionErrors += 1
                    Else
                        Sureplus(SurePlusIndex).ConnectionErrors = 0
                    End If
                Else
                    antwort = RendaLia.BODownloadGETJSON("http://" & Sureplus(SurePlusIndex).IP & "/relay/" & Sureplus(SurePlusIndex).Kanal.ToString() & "?turn=off", 1000)
                    If antwort = "500" Or antwort.Contains("ERROR") Then
                        Sureplus(SurePlusIndex).ConnectionErrors += 1
                    Else
                        Sureplus(SurePlusIndex).ConnectionErrors = 0
                    End If
                End If
            Case 2
                If Sureplus(SurePlusIndex).IstEingeschaltet Then
                    ' This type takes state=1 or state=0 instead of a channel, so Kanal is not
                    ' used.
                    antwort = RendaLia.BODownloadGETJSON("http://" & Sureplus(SurePlusIndex).IP & "/relay?state=1", 1000)
                    If antwort = "500" Or antwort.Contains("ERROR") Then
                        Sureplus(SurePlusIndex).ConnectionErrors += 1
                    Else
                        Sureplus(SurePlusIndex).ConnectionErrors = 0
                    End If
                Else
                    antwort = RendaLia.BODownloadGETJSON("http://" & Sureplus(SurePlusIndex).IP & "/relay?state=0", 1000)
                    If antwort = "500" Or antwort.Contains("ERROR") Then
                        Sureplus(SurePlusIndex).ConnectionErrors += 1
                    Else
                        Sureplus(SurePlusIndex).ConnectionErrors = 0
                    End If
                End If
            Case 3
                If Sureplus(SurePlusIndex).IstEingeschaltet Then
                    ' Relay 0 is fixed here, whatever Kanal holds.
                    antwort = RendaLia.BODownloadGETJSON("http://" & Sureplus(SurePlusIndex).IP & "/relay/0?turn=on", 1000)
                    If antwort = "500" Or antwort.Contains("ERROR") Then
                        Sureplus(SurePlusIndex).ConnectionErrors += 1
                    Else
                        Sureplus(SurePlusIndex).ConnectionErrors = 0
                    End If
                Else
                    antwort = RendaLia.BODownloadGETJSON("http://" & Sureplus(SurePlusIndex).IP & "/relay/0?turn=off", 1000)
                    If antwort = "500" Or antwort.Contains("ERROR") Then
                        Sureplus(SurePlusIndex).ConnectionErrors += 1
                    Else
                        Sureplus(SurePlusIndex).ConnectionErrors = 0
                    End If
                End If
            Case 4
                ' Both states go through SchalteSureplusDaikin, which reads IstEingeschaltet
                ' itself.
                If Sureplus(SurePlusIndex).IstEingeschaltet Then
                    SchalteSureplusDaikin(SurePlusIndex)
                Else
                    SchalteSureplusDaikin(SurePlusIndex)
                End If
            Case 5
                If Sureplus(SurePlusIndex).IstEingeschaltet Then
                    ' Here IP holds a complete URL, and it is requested only for the on state.
                    ' Setting SecurityProtocol changes it for every later request in the process.
                    ' Any exception counts as a failure, including a timeout after 1000 ms or an
                    ' HTTP error status.
                    ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                    Try
                        Dim anfrage As HttpWebRequest = CType(WebRequest.Create(Sureplus(SurePlusIndex).IP), HttpWebRequest)
                        anfrage.Timeout = 1000
                        anfrage.ReadWriteTimeout = 1000
                        Dim rueckmeldung As WebResponse = anfrage.GetResponse()
                        rueckmeldung.Close()
                        Sureplus(SurePlusIndex).ConnectionErrors = 0
                    Catch ex As Exception
                        Sureplus(SurePlusIndex).ConnectionErrors += 1
                    End Try
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Reads the device with BODaikinGet and then writes back to it with BODaikinSet, changing only
    ''' Daikin_Power to match IstEingeschaltet. The other four settings are sent as they stand after
    ''' the read.
    ''' </summary>
    Public Sub SchalteSureplusDaikin(SurePlusIndex As Integer)
        If Trim(Sureplus(SurePlusIndex).IP) = "" Or Sureplus(SurePlusIndex).IP.Length < 9 Then Return
        If Sureplus(SurePlusIndex).ConnectionErrors > 10 Then Return

        ' All five values start at 0 before the read, so any value the read does not change is
        ' sent back as 0.
        My.Settings.Daikin_Power = 0
        My.Settings.Daikin_Mode = 0
        My.Settings.Daikin_SwingMode = 0
        My.Settings.Daikin_FanSpeed = 0
        My.Settings.Daikin_Temp = 0

        Dim antwort As String
        antwort = RendaLia.BODaikinGet(Sureplus(SurePlusIndex).IP, My.Settings.Daikin_Power, My.Settings.Daikin_Mode, My.Settings.Daikin_SwingMode, My.Settings.Daikin_FanSpeed, My.Settings.Daikin_Temp)
        ' A non-empty reply from either call counts as a failure, and the set result decides the
        ' final count. A failed read followed by a successful set ends at 0, while two failures
        ' add 2.
        If antwort <> "" Then
            Sureplus(SurePlusIndex).ConnectionErrors += 1
        Else
            Sureplus(SurePlusIndex).ConnectionErrors = 0
        End If

        If Sureplus(SurePlusIndex).IstEingeschaltet Then
            My.Settings.Daikin_Power = 1
        Else
            My.Settings.Daikin_Power = 0
        End If

        antwort = RendaLia.BODaikinSet(Sureplus(SurePlusIndex).IP, My.Settings.Daikin_Power, My.Settings.Daikin_Mode, My.Settings.Daikin_SwingMode, My.Settings.Daikin_FanSpeed, My.Settings.Daikin_Temp)
        If antwort <> "" Then
            Sureplus(SurePlusIndex).ConnectionErrors += 1
        Else
            Sureplus(SurePlusIndex).ConnectionErrors = 0
        End If
    End Sub

    ''' <summary>
    ''' Writes a commented template of uno_config.txt only when the file is missing, so an existing
    ''' file is never changed. LoadConfig ignores lines starting with //, so only the uncommented
    ''' keys take effect: LCDBrightness=80, LCDDarkness=20, SHOWREPORTVALUES=1, SMOOTHLOGS=1 and
    ''' DISABLESUREPLUSSOUTSIDETIMES=1.
    ''' </summary>
    Public Sub ErstelleNeueConfigDatei()
        Dim dateiNummer As Integer = FreeFile()
        Dim pfad As String = Path.Combine("c:/BOPVuno/uno_config.txt")
        If Not File.Exists(pfad) Then
            ' Append mode creates the file, but the folder must already exist.
            FileOpen(dateiNummer, pfad, OpenMode.Append, OpenAccess.Write, OpenShare.LockWrite)
            PrintLine(dateiNummer, "//** If you like to use the GARBENIX.app remove the // and fill in your password")
            PrintLine(dateiNummer, "//** At least 10 characters, no special characters.")
            ' A password shorter than 10 characters leaves the app upload switched off, because
            ' UploadAppData checks the length.
            PrintLine(dateiNummer, "//AppPassword=YOURPASSWORDHERE")
            PrintLine(dateiNummer, "")
            PrintLine(dateiNummer, "//** Default modbus port is 502. Remove // and change port number, if you use an other port")
            PrintLine(dateiNummer, "//ModbusPort=502")
            PrintLine(dateiNummer, "")
            PrintLine(dateiNummer, "//** If you dont want to use the KIOSK if a 2nd monitor is connected, remove the //")
            PrintLine(dateiNummer, "//UseKiosk=0")
            PrintLine(dateiNummer, "")
            PrintLine(dateiNummer, "//** Default brightness for the sunny time. Standard value 80%.")
            PrintLine(dateiNummer, "LCDBrightness=80")
            PrintLine(dateiNummer, "")
            PrintLine(dateiNummer, "//** Default brightness for the night time. Standard value 20%.")
            PrintLine(dateiNummer, "LCDDarkness=20")
            PrintLine(dateiNummer, "")
            PrintLine(dateiNummer, "//** Shows approximate calculated returns in the reports when // are removed")
            PrintLine(dateiNummer, "SHOWREPORTVALUES=1")
            PrintLine(dateiNummer, "")
            PrintLine(dateiNummer, "//** To deactivate the touch beep, remove the //")
            PrintLine(dateiNummer, "//NOBEEP=1")
            PrintLine(dateiNummer, "")
            PrintLine(dateiNummer, "//** Recipient email address for screenshots")
            PrintLine(dateiNummer, "//SCREENSHOTEMAIL=yourmail@mail.com")
            PrintLine(dateiNummer, "")
            PrintLine(dateiNummer, "//** Automatically fills NULL gaps in logs")
            PrintLine(dateiNummer, "SMOOTHLOGS=1")
            PrintLine(dateiNummer, "")
            PrintLine(dateiNummer, "//** Surplus does not switch at all outside of the times")
            PrintLine(dateiNummer, "DISABLESUREPLUSSOUTSIDETIMES=1")
            PrintLine(dateiNummer, "")
            PrintLine(dateiNummer, "//** Title for the 5 Smarthome pages")
            PrintLine(dateiNummer, "//SHTITLE1=Page 1/5")
            PrintLine(dateiNummer, "//SHTITLE2=Page 2/5")
            PrintLine(dateiNummer, "//SHTITLE3=Page 3/5")
            PrintLine(dateiNummer, "//SHTITLE4=Page 4/5")
            PrintLine(dateiNummer, "//SHTITLE5=Page 5/5")
            PrintLine(dateiNummer, "")
            PrintLine(dateiNummer, "//** If you use Tibber for hourly prices, enter your personal tibber token here and remove the //")
            PrintLine(dateiNummer, "//TIBBERTOKEN=")
            PrintLine(dateiNummer, "")
            PrintLine(dateiNummer, "//** Disables the automatic update function (required manually on a regular basis)")
            PrintLine(dateiNummer, "//DISABLEUPDATE=0")
            PrintLine(dateiNummer, "")
            PrintLine(dateiNummer, "//** Shows balcony power plant yields only above X watts - otherwise 0 watts")
            PrintLine(dateiNummer, "//SHOWBALCONYFROMWATT=7")
            PrintLine(dateiNummer, "")
            PrintLine(dateiNummer, "//** 1= Adds PV2 and PV3 yields to the house load")
            PrintLine(dateiNummer, "//FRONIUSLOAD=1")
            PrintLine(dateiNummer, "")
            PrintLine(dateiNummer, "//** 0 = deaktivated, 1-5 shows the smarthome temperature which is configured for the garbenix.app (1-5) on the GARBENIX.uno mainscreen")
            PrintLine(dateiNummer, "//SHOWTEMPONSCREEN=1")
            FileClose(dateiNummer)
        End If
    End Sub

    ''' <summary>
    ''' Returns True by default and returns False as soon as LC_open returns 0 for one of the
    ''' indices 0 to 9. The handle is closed before the loop is left.
    ''' </summary>
    Public Function PruefeDongle() As Boolean
        Dim ergebnis As Boolean = True
        Dim rueckgabe As Integer
        Dim handle As Integer
        For index As Integer = 0 To 9
            rueckgabe = lc.LC_open(960901444, index, handle)
            If rueckgabe = 0 Then
                Dim info As New lc.LC_hardware_info
                lc.LC_get_hardware_info(handle, info)
                ergebnis = False
                lc.LC_close(handle)
                Exit For
            End If
        Next
        Return ergebnis
    End Function

    ''' <summary>
    ''' Returns False only when EnkyALFind returns 0 and keyHandle is either 0 or equal to the
    ''' stored key. Every other status returns True.
    ''' </summary>
    Public Function PruefeDongleAL(Optional keyHandle As Integer = 0) As Boolean
        Dim ergebnis As Boolean = True
        Dim schluessel(7) As Integer
        Dim werte(7) As Integer
        Select Case enkyal.EnkyALFind("MyApplication", schluessel, werte)
            Case 0
                ' The first positive entry becomes DongleHardwareKey. If no entry is positive, the
                ' previous value stays and is used for the comparison.
                For Each key As Integer In schluessel
                    If key > 0 Then
                        DongleHardwareKey = key
                        Exit For
                    End If
                Next
                ' A keyHandle of 0 accepts any found key, while a keyHandle of 5 passes only when
                ' the found key is also 5.
                If keyHandle = 0 Then
                    ergebnis = False
                Else
                    If keyHandle = DongleHardwareKey Then
                        ergebnis = False
                    Else
                        ergebnis = True
                    End If
                End If
                Return ergebnis
            Case 1
                Return ergebnis
            Case 3
                Return ergebnis
            Case Else
                Return ergebnis
        End Select
    End Function

    ''' <summary>
    ''' Reads c:/BOPVuno/uno_config.txt (KEY=value lines, as ErstelleNeueConfigDatei writes them)
    ''' into the settings. Lines starting with // are off; unknown keys and bad values are skipped.
    ''' </summary>
    Public Sub LoadConfig()
        Dim pfad As String = "c:/BOPVuno/uno_config.txt"
        If Not File.Exists(pfad) Then Exit Sub
        ' Maps each config key to the settings property it sets. The comparer ignores case, so
        ' ModbusPort and MODBUSPORT both match.
        Dim Einstellung As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"AppPassword", "APPPassword"}, {"ModbusPort", "ModbusPort"}, {"LCDBrightness", "MaxLCDBrightness"},
            {"LCDDarkness", "MaxLCDDARKNESS"}, {"SHOWREPORTVALUES", "ShowReportValues"}, {"NOBEEP", "NOBEEP"},
            {"SCREENSHOTEMAIL", "ScreenShotEmail"}, {"SMOOTHLOGS", "LogsGlaetten"},
            {"DISABLESUREPLUSSOUTSIDETIMES", "DISABLESUREPLUSSOUTSIDETIMES"}, {"SHTITLE1", "SHTITLE1"},
            {"SHTITLE2", "SHTITLE2"}, {"SHTITLE3", "SHTITLE3"}, {"SHTITLE4", "SHTITLE4"}, {"SHTITLE5", "SHTITLE5"},
            {"TIBBERTOKEN", "TibberToken"}, {"DISABLEUPDATE", "DisableUpdate"},
            {"SHOWBALCONYFROMWATT", "SHOWBALCONYFROMWATT"}, {"FRONIUSLOAD", "FRONIUSLOAD"}, {"SHOWTEMPONSCREEN", "ShowTempOnScreen"}}
        For Each Zeile As String In File.ReadAllLines(pfad)
            Zeile = Zeile.Trim
            ' Lines are trimmed first, so an indented // line is also skipped. Lines without = are
            ' ignored.
            If Zeile.StartsWith("//") Or Not Zeile.Contains("=") Then Continue For
            ' The line is split at the first =, so a value may itself contain =; TIBBERTOKEN=a=b
            ' gives the value a=b.
            Dim Schluessel As String = Zeile.Substring(0, Zeile.IndexOf("=")).Trim
            Dim Wert As String = Zeile.Substring(Zeile.IndexOf("=") + 1).Trim
            Try
                If Schluessel.ToUpper = "USEKIOSK" Then
                    ' UseKiosk goes to a module variable rather than to the settings, and CInt
                    ' follows the current culture.
                    UseKiosk = CInt(Wert)
                ElseIf Einstellung.ContainsKey(Schluessel) Then
                    ' The target type comes from the settings property, so the same text is
                    ' converted differently for each setting.
                    Dim Typ As Type = My.Settings.Properties(Einstellung(Schluessel)).PropertyType
                    If Typ Is GetType(Boolean) Then
                        ' Only 1 or true, in any case, gives True; any other text, such as yes or
                        ' 0, gives False.
                        My.Settings(Einstellung(Schluessel)) = (Wert = "1" Or Wert.ToLower = "true")
                    Else
                        ' Conversion uses the invariant culture, so a decimal must be written as
                        ' 0.5. Text that cannot be converted, such as abc for an integer, throws,
                        ' and the empty Catch skips the line and keeps the previous setting.
                        My.Settings(Einstellung(Schluessel)) = Convert.ChangeType(Wert, Typ, Globalization.CultureInfo.InvariantCulture)
                    End If
                End If
            Catch
            End Try
        Next
    End Sub

End Module
