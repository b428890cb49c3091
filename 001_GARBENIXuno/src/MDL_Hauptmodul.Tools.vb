' Holds shared helper routines. A form screenshot is copied from the screen rectangle that DWM
' reports, saved as a JPEG and mailed to My.Settings.ScreenShotEmail unless IstDemo is set.
' Background-worker handlers run logging, camera snapshots, the app upload and the touch beep.
' Modbus presets in UniversalInverterModbus are loaded or created from files, and
' HoleUniversalModbus must have them in place before it reads one inverter into per-inverter Temp
' arrays and then rebuilds the summed totals from slots 1 to 3. Hourly price JSON is parsed into
' EPEX slots, and FRM_Message and FRM_Inputbox serve as custom dialogs.
Imports System.Runtime.InteropServices
Imports System.Web
Imports System.Drawing.Imaging
Imports System.IO

Partial Module MDL_Hauptmodul




    ''' <summary>
    ''' Captures first, then saves, and only then decides between the demo notice and sending the
    ''' mail, so the JPEG exists on disk in both cases.
    ''' </summary>
    Public Sub Screenshot(meForm As Form)
        Warte(0.5)

        ' The bitmap is also put on the clipboard and replaces whatever the user had copied
        ' there. Clipboard access needs an STA thread.
        Dim img As Image = FormDrawToBitmap(meForm)

        ' The file name is the form caption with "FRM_" removed, so a caption "FRM_Settings" gives
        ' Settings.jpg, and every screenshot of the same form gets the same path.
        Dim sm_Filename As String = meForm.Text.Replace("FRM_", "")
        Dim filePath As String = System.IO.Path.Combine("c:/BOPVuno/Screenshots", sm_Filename & ".jpg")

        ' A single encoder parameter sets JPEG quality to 100; the overload needs a Long, hence
        ' 100L.
        Dim myEncoderParameters As New System.Drawing.Imaging.EncoderParameters(1)
        myEncoderParameters.Param(0) = New System.Drawing.Imaging.EncoderParameter(System.Drawing.Imaging.Encoder.Quality, 100L)
        ' GetCodecInfo throws when no encoder with this MIME type is installed, and Screenshot
        ' does not catch that.
        img.Save(filePath, GetCodecInfo("image/jpeg"), myEncoderParameters)

        ' In demo mode the file is kept but no mail goes out; the notice is shown non-modally, so
        ' the sub returns at once.
        If IstDemo Then
            If My.Settings.Language = 0 Then
                MsgboxOwn("The screenshot was saved under c:/bopvuno/screenshots but not sent to " & My.Settings.ScreenShotEmail & " (Trial Version).", "Screenshot", "OK", My.Resources.socialmedia, True)
            Else
                MsgboxOwn("Der Screenshot wurde nicht an " & My.Settings.ScreenShotEmail & " gesendet, aber unter c:/bopvuno/screenshots gespeichert (Demoversion).", "Screenshot", "OK", My.Resources.socialmedia, True)
            End If
            Exit Sub
        End If

        ' Only index 1 of the eleven attachment slots is filled; the others stay Nothing, so
        ' NeueEmailSenden gets an array with empty entries.
        Dim meAttachments(10) As String
        If System.IO.File.Exists(filePath) Then meAttachments(1) = filePath

        ' Language 0 selects the English labels and subject, any other value the German ones; the
        ' first body sentence is the same in both branches.
        If My.Settings.Language = 0 Then
            Dim meMsgtext As String = "Here is your screenshot that you sent to this email address via your GARBENIX.uno."
            meMsgtext &= vbCrLf
            meMsgtext &= vbCrLf
            meMsgtext &= "Sender ID: " & HardwareID & vbCrLf
            ' The MMMM part writes the month name in the current thread culture.
            meMsgtext &= "Date sent : " & Now.ToString("dd. MMMM yyyy HH:mm") & vbCrLf
            meMsgtext &= "Screenshot: " & sm_Filename & ".jpg" & vbCrLf
            meMsgtext &= vbCrLf
            meMsgtext &= "©" & Year(Now).ToString & " www.GARBENIX.uno"
            NeueEmailSenden(My.Settings.ScreenShotEmail, "Your GARBENIX.uno screenshot", meMsgtext, meAttachments)
            MsgboxOwn("The screenshot was sent to the address " & My.Settings.ScreenShotEmail & ".", "Email sent", "OK", My.Resources.socialmedia, True)
        Else
            Dim sMsgtext As String = "Here is your screenshot that you sent to this email address via your GARBENIX.uno."
            sMsgtext &= vbCrLf
            sMsgtext &= vbCrLf
            sMsgtext &= "Sender ID: " & HardwareID & vbCrLf
            sMsgtext &= "Gesendet am : " & Now.ToString("dd. MMMM yyyy HH:mm") & vbCrLf
            sMsgtext &= "Screenshot: " & sm_Filename & ".jpg" & vbCrLf
            sMsgtext &= vbCrLf
            sMsgtext &= "©" & Year(Now).ToString & " www.GARBENIX.uno"
            NeueEmailSenden(My.Settings.ScreenShotEmail, "Dein GARBENIX.uno Screenshot", sMsgtext, meAttachments)
            MsgboxOwn("Der Screenshot wurde an die Adresse " & My.Settings.ScreenShotEmail & " gesendet.", "Email gesendet", "OK", My.Resources.socialmedia, True)
        End If

    End Sub

    ''' <summary>
    ''' Walks the installed GDI+ encoders and returns the first one whose MimeType string equals the
    ''' argument exactly.
    ''' </summary>
    Public Function GetCodecInfo(mimeType As String) As ImageCodecInfo
        Dim encoders As ImageCodecInfo()
        encoders = ImageCodecInfo.GetImageEncoders()
        For Each encoder As ImageCodecInfo In encoders
            If encoder.MimeType = mimeType Then
                Return encoder
            End If
        Next
        ' Reached only when no encoder matched.
        Throw New ArgumentOutOfRangeException(String.Format("'{0}' not supported", mimeType))
    End Function

    ''' <summary>
    ''' Copies screen pixels rather than asking the form to paint itself, so whatever lies on top of
    ''' the form at that moment ends up in the bitmap too.
    ''' </summary>
    Public Function FormDrawToBitmap(form As Form) As Bitmap
        ' DWMWA_EXTENDED_FRAME_BOUNDS gives the visible window frame in screen coordinates,
        ' without the invisible resize border that Form.Bounds includes.
        Dim sm_size As Rectangle = GetFormSize_DWMWA_EXTENDED_FRAME_BOUNDS(form)

        ' Not disposed: the caller saves it, and Mono's clipboard keeps the bitmap itself (its
        ' GetImage gives nothing back).
        Dim bmp As New Bitmap(sm_size.Width, sm_size.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            ' Source is the frame's top-left corner on screen, target is 0,0 in the bitmap, and
            ' the size equals the bitmap, so the whole frame is copied.
            g.CopyFromScreen(sm_size.X, sm_size.Y, 0, 0, bmp.Size)
        End Using

        Clipboard.SetImage(bmp)
        Return bmp
    End Function

    ''' <summary>
    ''' Turns edge coordinates into origin plus size: Left 100, Top 50, Right 900, Bottom 650 gives
    ''' a rectangle at 100,50 sized 800 by 600.
    ''' </summary>
    Public Function RECT_ToRectangle(rect As RECT) As Rectangle
        Dim rectangle As Rectangle = New Rectangle(rect.Left, rect.Top, rect.Right - rect.Left, rect.Bottom - rect.Top)
        Return rectangle
    End Function

    Public Function GetFormSize_DWMWA_EXTENDED_FRAME_BOUNDS(form As Form) As Rectangle
        Dim result As RECT
        ' Marshal.SizeOf gives the native byte size of RECT, which the API expects as the buffer
        ' size for the attribute.
        Call DwmGetWindowAttribute(form.Handle, DWMWINDOWATTRIBUTE.DWMWA_EXTENDED_FRAME_BOUNDS, result, CUInt(Marshal.SizeOf(result)))
        Return RECT_ToRectangle(result)
    End Function



    ''' <summary>
    ''' Both logging routines run one after the other on the BGW_Logging worker thread, not on the
    ''' UI thread.
    ''' </summary>
    Public Sub BGW_Logging_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGW_Logging.DoWork
        Loggedaten()
        LoggeSPdaten()
    End Sub

    Public Sub BGW_Logging_Video(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGW_Video.DoWork
        Ladevideo()
    End Sub

    ''' <summary>
    ''' Checks SmartHomeButtons slots 1 to 35 and fills oImg only for DeviceType 5 entries; slots of
    ''' other types keep whatever image they had.
    ''' </summary>
    Public Sub Ladevideo()
        Try
            Dim sm_i As Integer
            Dim sm_URL As String
            For sm_i = 1 To 35
                If SmartHomeButtons(sm_i).DeviceType = 5 Then
                    ' A snapshot is requested only when login and password are both non-empty and
                    ' the entry is active; otherwise the novideo resource is shown without
                    ' counting an error.
                    If SmartHomeButtons(sm_i).ReoLinkLogin <> "" And SmartHomeButtons(sm_i).ReoLinkPassword <> "" And SmartHomeButtons(sm_i).aktiv = True Then
                        ' Login and password are put into the query string as they are, without
                        ' URL encoding.
                        sm_URL = "http://" & SmartHomeButtons(sm_i).IP_HTTPURL & "/cgi-bin/api.cgi?cmd=Snap&channel=" & SmartHomeButtons(sm_i).Kanal.ToString & "&user=#USER#&password=#PASSWORD#"
                        sm_URL = sm_URL.Replace("#USER#", SmartHomeButtons(sm_i).ReoLinkLogin)
                        sm_URL = sm_URL.Replace("#PASSWORD#", SmartHomeButtons(sm_i).ReoLinkPassword)

                        oImg(sm_i) = ImageFromWeb(sm_URL)
                    Else
                        oImg(sm_i) = My.Resources.novideo
                    End If

                    ' Only a failed fetch returns Nothing here, so ErrorCounter counts real
                    ' download failures and not inactive or unconfigured cameras.
                    If oImg(sm_i) Is Nothing Then
                        SmartHomeButtons(sm_i).ErrorCounter += 1
                        oImg(sm_i) = My.Resources.novideo
                    End If
                End If
            Next

        Catch ex As Exception
            MsgboxOwn("Error loading image from reolink: " & ex.Message, "Connection error", "OK", My.Resources.foto, False)
        End Try
    End Sub

    ''' <summary>
    ''' Returns Nothing on any failure (bad URL, HTTP error, data that is not an image), which
    ''' Ladevideo treats as a failed fetch.
    ''' </summary>
    Public Function ImageFromWeb(sURL As String) As Image

        Try
            Dim oRequest As System.Net.WebRequest = System.Net.WebRequest.Create(sURL)
            oRequest.Method = "GET"

            Dim oResponse As System.Net.WebResponse = oRequest.GetResponse()
            Try

                Dim sr As System.IO.StreamReader = New System.IO.StreamReader(oResponse.GetResponseStream())

                Dim bmp As Image
                ' The image is copied into a new Bitmap because an image from Image.FromStream
                ' needs its stream for its whole lifetime, and the response is closed in the
                ' Finally below.
                Using srcImg As Image = Image.FromStream(sr.BaseStream)
                    bmp = New Bitmap(srcImg)
                End Using

                sr.Close()

                Return bmp
            Finally
                oResponse.Close()
            End Try
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Fills the shared FRM_Inputbox instance, pre-sets the text box with Sollwert and blocks until
    ''' the dialog closes.
    ''' </summary>
    Public Function InputBoxOwn(Haupttext As String, TitelText As String, Sollwert As String) As String

        FRM_Inputbox.Label_Title.Text = TitelText
        FRM_Inputbox.Label_Message.Text = Haupttext
        FRM_Inputbox.TextBoxInput.Text = Sollwert
        FRM_Inputbox.ShowDialog()

        ' Returns whatever text is in the box, however the dialog was closed.
        Return FRM_Inputbox.TextBoxInput.Text

    End Function

    ''' <summary>
    ''' Presets live as files named after the preset under c:/bopvuno, with the extension
    ''' .modbuspreset.
    ''' </summary>
    Public Sub LadeModbusPreset(Preset As String)

        Dim filePath As String = System.IO.Path.Combine("c:/bopvuno/", Preset & ".modbuspreset")
        ' Starts from five fresh default entries (indices 0 to 4), so a missing file never leaves
        ' values from the previous preset in place.
        ReDim UniversalInverterModbus(4)

        If Not System.IO.File.Exists(filePath) Then
            ' A missing file is created right away. Only a name containing "OWN MODBUS DEFINITION"
            ' gets the demo registers first; any other name is saved with default entries.
            If Preset.Contains("OWN MODBUS DEFINITION") Then ErstelleOwnModbusDemo()
            SpeichereModbusPreset(Preset)
            Exit Sub
        End If

        Dim stream As FileStream = New FileStream(filePath, FileMode.Open, FileAccess.Read)
        ' The deserialized array replaces the one from ReDim, so its length follows the stored
        ' file.
        UniversalInverterModbus = Deserialize(Of UniversalInverterModbusStructure())(stream)
        stream.Dispose()

    End Sub

    Public Sub SpeichereModbusPreset(Preset As String)

        Dim filePath As String = System.IO.Path.Combine("c:/bopvuno/", Preset & ".modbuspreset")

        ' FileMode.Create truncates an existing preset file before the whole array is written.
        Dim stream As FileStream = New FileStream(filePath, FileMode.Create, FileAccess.Write)
        Serialize(stream, UniversalInverterModbus)
        stream.Dispose()

    End Sub

    ''' <summary>
    ''' Fills inverter slots 1 to 3 with the same registers; slots 0 and 4 keep their defaults.
    ''' </summary>
    Public Sub ErstelleOwnModbusDemo()
        Dim sm_i As Integer
        For sm_i = 1 To 3

            UniversalInverterModbus(sm_i).PauseZwischenIDAbfragen = 50
            UniversalInverterModbus(sm_i).REG_BatterySOC = 37760
            ' FORMAT codes match the Select Case in HoleUniversalModbus: 0 = signed 16, 1 =
            ' unsigned 16, 2 = signed 32, 3 = unsigned 32.
            UniversalInverterModbus(sm_i).FORMAT_BatterySOC = 1 'unsigned integer 16
            ' MULTI is the divisor applied to the raw value after reading: a raw 523 with MULTI 10
            ' becomes 52.3.
            UniversalInverterModbus(sm_i).MULTI_BatterySOC = 10
            UniversalInverterModbus(sm_i).ACTIV_BatterySOC = True

            UniversalInverterModbus(sm_i).REG_SmartMeter = 37113
            UniversalInverterModbus(sm_i).FORMAT_SmartMeter = 2 'signed integer 32
            UniversalInverterModbus(sm_i).MULTI_SmartMeter = 1000
            UniversalInverterModbus(sm_i).ACTIV_SmartMeter = True

            UniversalInverterModbus(sm_i).REG_DC = 32064
            UniversalInverterModbus(sm_i).FORMAT_DC = 2 'signed interger 32
            UniversalInverterModbus(sm_i).MULTI_DC = 1000
            UniversalInverterModbus(sm_i).ACTIV_DC = True

            UniversalInverterModbus(sm_i).REG_AC = 32080
            UniversalInverterModbus(sm_i).FORMAT_AC = 2 'signed interger 32
            UniversalInverterModbus(sm_i).MULTI_AC = 1000
            UniversalInverterModbus(sm_i).ACTIV_AC = True

            UniversalInverterModbus(sm_i).REG_TAG = 32114
            UniversalInverterModbus(sm_i).FORMAT_TAG = 3 'Unsigned Integer 32
            UniversalInverterModbus(sm_i).MULTI_TAG = 100
            UniversalInverterModbus(sm_i).ACTIV_TAG = True

            UniversalInverterModbus(sm_i).REG_TOTAL = 32106
            UniversalInverterModbus(sm_i).FORMAT_TOTAL = 3 'Unsigned Integer 32
            UniversalInverterModbus(sm_i).MULTI_TOTAL = 100
            UniversalInverterModbus(sm_i).ACTIV_TOTAL = True

        Next

        ' Battery and smart meter are switched off for inverters 2 and 3, so only inverter 1 reads
        ' them.
        UniversalInverterModbus(2).ACTIV_BatterySOC = False
        UniversalInverterModbus(3).ACTIV_BatterySOC = False
        UniversalInverterModbus(2).ACTIV_SmartMeter = False
        UniversalInverterModbus(3).ACTIV_SmartMeter = False


    End Sub

    ''' <summary>
    ''' Reads one inverter (M_InverterNumber) over Modbus TCP into its Temp array slots.
    ''' IstInModbusSchleife stays True and ModbusProgressInProzent rises from 1 to 100 while it
    ''' runs.
    ''' </summary>
    Public Sub HoleUniversalModbus(M_IPAddress As String, M_ModbusID As Integer, M_InverterNumber As Integer)

        Dim M_Starttime As Date
        IstInModbusSchleife = True
        M_Starttime = Date.Now
        ModbusProgressInProzent = 1
        Dim PauseZwischenIDAbfragen As Integer = UniversalInverterModbus(M_InverterNumber).PauseZwischenIDAbfragen

        MBUSConnect(M_IPAddress)
        ModbusProgressInProzent = 20
        ' Any Global_MBUS_Errors text other than "connected" counts as a failed connect: the error
        ' is logged and counted and the sub returns before any register is read.
        If Global_MBUS_Errors <> "connected" Then

            ErrorLog("ModbusTCP " & M_IPAddress & " no response")
            ModbusCommErrors += 1
            MBUSClose()
            IstInModbusSchleife = False
            Exit Sub
        End If

        ' DC and AC power are always read, without an ACTIV check. A FORMAT outside 0 to 3 matches
        ' no case, and the slot keeps its value from the previous call.
        Select Case UniversalInverterModbus(M_InverterNumber).FORMAT_DC
            Case 0
                Global_TempInputPower(M_InverterNumber) = MBUS_HoleI16(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_DC, UShort))
            Case 1
                Global_TempInputPower(M_InverterNumber) = MBUS_HoleUI16(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_DC, UShort))
            Case 2
                Global_TempInputPower(M_InverterNumber) = MBUS_HoleI32(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_DC, UShort), False)
            Case 3
                Global_TempInputPower(M_InverterNumber) = MBUS_HoleUI32(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_DC, UShort), False)
        End Select

        Threading.Thread.Sleep(PauseZwischenIDAbfragen)
        ' 32767 is the value the code treats as a failed read: it is logged, excluded from scaling
        ' and later blocks the totals.
        If Global_TempInputPower(M_InverterNumber) = 32767 Then ErrorLog("ModbusTCP " & M_IPAddress & " Error reading InputPower ID" & M_ModbusID.ToString & " - " & Global_MBUS_Errors)
        ' A zero is left unscaled, which also means no division takes place when MULTI is 0.
        ' Example: FORMAT_DC 2, raw 4530, MULTI_DC 1000 gives 4.53.
        If Global_TempInputPower(M_InverterNumber) <> 0 And Global_TempInputPower(M_InverterNumber) <> 32767 Then
            Global_TempInputPower(M_InverterNumber) /= UniversalInverterModbus(M_InverterNumber).MULTI_DC
        End If

        ModbusProgressInProzent = 30

        ' The text is checked only once, after the first read; once the connection is reported
        ' closed, the remaining reads are skipped.
        If Global_MBUS_Errors.Contains("Connection is closed") Then
            IstInModbusSchleife = False

            ErrorLog("ModbusTCP " & M_IPAddress & " no connection to ID" & M_ModbusID.ToString & " - " & Global_MBUS_Errors)
            MBUSClose()
            ModbusCommErrors += 1
            IstInModbusSchleife = False
            Exit Sub
        End If

        Select Case UniversalInverterModbus(M_InverterNumber).FORMAT_AC
            Case 0
                TempActivePower(M_InverterNumber) = MBUS_HoleI16(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_AC, UShort))
            Case 1
                TempActivePower(M_InverterNumber) = MBUS_HoleUI16(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_AC, UShort))
            Case 2
                TempActivePower(M_InverterNumber) = MBUS_HoleI32(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_AC, UShort), False)
            Case 3
                TempActivePower(M_InverterNumber) = MBUS_HoleUI32(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_AC, UShort), False)
        End Select
        Threading.Thread.Sleep(PauseZwischenIDAbfragen)
        If TempActivePower(M_InverterNumber) = 32767 Then ErrorLog("ModbusTCP " & M_IPAddress & " Error reading ActivePower ID" & M_ModbusID.ToString & " - " & Global_MBUS_Errors)

        If TempActivePower(M_InverterNumber) <> 0 And TempActivePower(M_InverterNumber) <> 32767 Then
            TempActivePower(M_InverterNumber) /= UniversalInverterModbus(M_InverterNumber).MULTI_AC
        End If

        ' The StopModbus exits come before the totals are rebuilt, so an aborted poll leaves all
        ' summed values and ModbusSekundenGesamt unchanged.
        If StopModbus = True Then

            IstInModbusSchleife = False
            MBUSClose()
            Exit Sub
        End If

        ModbusProgressInProzent = 40

        ' With ACTIV_TAG False neither the read nor its pause happens, and TempDailyEnergyYield
        ' keeps its earlier value for this inverter.
        If UniversalInverterModbus(M_InverterNumber).ACTIV_TAG = True Then

            Select Case UniversalInverterModbus(M_InverterNumber).FORMAT_TAG
                Case 0
                    TempDailyEnergyYield(M_InverterNumber) = MBUS_HoleI16(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_TAG, UShort))
                Case 1
                    TempDailyEnergyYield(M_InverterNumber) = MBUS_HoleUI16(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_TAG, UShort))
                Case 2
                    TempDailyEnergyYield(M_InverterNumber) = MBUS_HoleI32(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_TAG, UShort), False)
                Case 3
                    TempDailyEnergyYield(M_InverterNumber) = MBUS_HoleUI32(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_TAG, UShort), False)
            End Select
            If TempDailyEnergyYield(M_InverterNumber) = 32767 Then ErrorLog("ModbusTCP " & M_IPAddress & " Error reading Daily Yield ID" & M_ModbusID.ToString & " - " & Global_MBUS_Errors)
            If TempDailyEnergyYield(M_InverterNumber) <> 0 And TempDailyEnergyYield(M_InverterNumber) <> 32767 Then
                TempDailyEnergyYield(M_InverterNumber) /= UniversalInverterModbus(M_InverterNumber).MULTI_TAG
            End If

            Threading.Thread.Sleep(PauseZwischenIDAbfragen)
        End If

        ModbusProgressInProzent = 50

        If UniversalInverterModbus(M_InverterNumber).ACTIV_TOTAL = True Then

            Select Case UniversalInverterModbus(M_InverterNumber).FORMAT_TOTAL
                Case 0
                    TempAccumulatedEnergyYield(M_InverterNumber) = MBUS_HoleI16(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_TOTAL, UShort))
                Case 1
                    TempAccumulatedEnergyYield(M_InverterNumber) = MBUS_HoleUI16(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_TOTAL, UShort))
                Case 2
                    TempAccumulatedEnergyYield(M_InverterNumber) = MBUS_HoleI32(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_TOTAL, UShort), False)
                Case 3
                    TempAccumulatedEnergyYield(M_InverterNumber) = MBUS_HoleUI32(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_TOTAL, UShort), False)

            End Select

            If TempAccumulatedEnergyYield(M_InverterNumber) = 32767 Then ErrorLog("ModbusTCP " & M_IPAddress & " Error reading Yield Total ID" & M_ModbusID.ToString & " - " & Global_MBUS_Errors)

            If TempAccumulatedEnergyYield(M_InverterNumber) <> 0 And TempAccumulatedEnergyYield(M_InverterNumber) <> 32767 Then
                TempAccumulatedEnergyYield(M_InverterNumber) /= UniversalInverterModbus(M_InverterNumber).MULTI_TOTAL
            End If

            Threading.Thread.Sleep(PauseZwischenIDAbfragen)
        End If

        If StopModbus = True Then

            IstInModbusSchleife = False
            MBUSClose()
            Exit Sub
        End If

        ModbusProgressInProzent = 60

        ' Both the BatteryAvailable setting and the preset's ACTIV flag must be set. Battery_SOC
        ' is updated only on a successful read, and the pause after it is a fixed 50 ms instead of
        ' PauseZwischenIDAbfragen.
        If My.Settings.BatteryAvailable And UniversalInverterModbus(M_InverterNumber).ACTIV_BatterySOC = True Then

            Dim Battery_SOC_TEMP As Double
            Select Case UniversalInverterModbus(M_InverterNumber).FORMAT_BatterySOC
                Case 0
                    Battery_SOC_TEMP = MBUS_HoleI16(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_BatterySOC, UShort))
                Case 1
                    Battery_SOC_TEMP = MBUS_HoleUI16(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_BatterySOC, UShort))
                Case 2
                    Battery_SOC_TEMP = MBUS_HoleI32(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_BatterySOC, UShort), False)
                Case 3
                    Battery_SOC_TEMP = MBUS_HoleUI32(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_BatterySOC, UShort), False)

            End Select

            If Battery_SOC_TEMP <> 32767 Then
                Battery_SOC = Battery_SOC_TEMP
                If Battery_SOC <> 0 Then
                    ' A raw SOC of 750 with MULTI_BatterySOC 10 gives 75.
                    Battery_SOC /= UniversalInverterModbus(M_InverterNumber).MULTI_BatterySOC
                Else
                    Battery_SOC = 0
                End If

            Else
                ErrorLog("ModbusTCP Error reading Battery" & My.Settings.ModbusIDBattSM.ToString & " - " & Global_MBUS_Errors)
            End If
            Threading.Thread.Sleep(50)
            ModbusProgressInProzent = 70

        End If

        If My.Settings.SmartmeterAvailable And UniversalInverterModbus(M_InverterNumber).ACTIV_SmartMeter = True Then

            Dim hINV_Grid_TEMP As Double
            Select Case UniversalInverterModbus(M_InverterNumber).FORMAT_SmartMeter
                Case 0
                    hINV_Grid_TEMP = MBUS_HoleI16(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_SmartMeter, UShort))
                Case 1
                    hINV_Grid_TEMP = MBUS_HoleUI16(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_SmartMeter, UShort))
                Case 2
                    hINV_Grid_TEMP = MBUS_HoleI32(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_SmartMeter, UShort), False)
                Case 3
                    hINV_Grid_TEMP = MBUS_HoleUI32(M_ModbusID, CType(UniversalInverterModbus(M_InverterNumber).REG_SmartMeter, UShort), False)

            End Select

            ' Unlike the other values, a raw 0 is also divided here.
            If hINV_Grid_TEMP <> 32767 Then
                Inverter_Grid = hINV_Grid_TEMP / UniversalInverterModbus(M_InverterNumber).MULTI_SmartMeter

            Else
                ErrorLog("ModbusTCP Error reading Smartmeter" & My.Settings.ModbusIDBattSM.ToString & " - " & Global_MBUS_Errors)
            End If
        End If

        ModbusProgressInProzent = 80
        MBUSClose()
        ModbusProgressInProzent = 100

        ' Each call fills one inverter's slot, but the sums combine slots 1 to 3 from this and
        ' earlier calls. If any slot holds 32767, that whole total stays as it was; slots of
        ' unused inverters keep 0 and add nothing.
        If TempDailyEnergyYield(1) <> 32767 And TempDailyEnergyYield(2) <> 32767 And TempDailyEnergyYield(3) <> 32767 Then
            Yield1_Today = TempDailyEnergyYield(1)
            Yield2_Today = TempDailyEnergyYield(2)
            Yield3_Today = TempDailyEnergyYield(3)
            Yield_Today = Yield1_Today + Yield2_Today + Yield3_Today
        End If

        If TempAccumulatedEnergyYield(1) <> 32767 And TempAccumulatedEnergyYield(2) <> 32767 And TempAccumulatedEnergyYield(3) <> 32767 Then
            Yield1_Total = TempAccumulatedEnergyYield(1)
            Yield2_Total = TempAccumulatedEnergyYield(2)
            Yield3_Total = TempAccumulatedEnergyYield(3)
            Yield_Total = Yield1_Total + Yield2_Total + Yield3_Total
        End If

        If Global_TempInputPower(1) <> 32767 And Global_TempInputPower(2) <> 32767 And Global_TempInputPower(3) <> 32767 Then
            Inverter1_DCPower = Global_TempInputPower(1)
            Inverter2_DCPower = Global_TempInputPower(2)
            Inverter3_DCPower = Global_TempInputPower(3)
            Inverter_DCPower = Inverter1_DCPower + Inverter2_DCPower + Inverter3_DCPower
        End If

        If TempActivePower(1) <> 32767 And TempActivePower(2) <> 32767 And TempActivePower(3) <> 32767 Then
            Inverter1_ActivePower = TempActivePower(1)
            Inverter2_ActivePower = TempActivePower(2)
            Inverter3_ActivePower = TempActivePower(3)
            Inverter_ActivePower = Inverter1_ActivePower + Inverter2_ActivePower + Inverter3_ActivePower
        End If

        If My.Settings.SmartmeterAvailable Then
            ' House load is active power minus grid: 3.2 active and -1.0 grid give 4.2.
            Inverter_Hauslast = Inverter_ActivePower - Inverter_Grid
        Else
            Inverter_Hauslast = 0
        End If

        If My.Settings.BatteryAvailable Then
            ' Battery charge power is DC minus AC: DC 5.0 and AC 3.0 give (3.0 - 5.0) * -1 = 2.0.
            Batterieladeleistung = (Inverter_ActivePower - Inverter_DCPower) * (-1)
        Else
            Batterieladeleistung = 0
        End If

        IstInModbusSchleife = False
        ' Adds the run time only for polls that reach the end, not for runs that exit early.
        ModbusSekundenGesamt += Date.Now.Subtract(M_Starttime).TotalSeconds
    End Sub

    '---------------------------------------------------
    ' Hauttyp (Inverter) benötigte Funktionen
    '---------------------------------------------------

    Public Sub VerarbeiteTibberPreise(JSONString As String)

        ' Keeps the text between the second "[" and the next "]". JSON with fewer than two "["
        ' makes the index 2 access throw.
        Dim meSplitstring() As String = JSONString.Split("["c)
        JSONString = meSplitstring(2)
        meSplitstring = JSONString.Split("]"c)
        JSONString = meSplitstring(0)

        ' Splitting on "}" expects each entry to be one flat object without nested braces. The
        ' loop stops at Count - 2 because the piece after the last "}" is not an object.
        Dim MyRows() As String = JSONString.Split("}"c)
        Dim i As Integer
        Dim data As Dictionary(Of Object, Object)
        Dim serializer As System.Web.Script.Serialization.JavaScriptSerializer = New System.Web.Script.Serialization.JavaScriptSerializer
        Dim da_Datum As Date
        Dim da_price As Double
        Dim da_Plandate As Integer
        For i = 0 To MyRows.Count - 2 'schleife und splitten nach }
            MyRows(i) &= "}"
            ' Entries after the first start with the comma that separated them, which must go
            ' before deserializing.
            If MyRows(i).StartsWith(",") Then MyRows(i) = Right(MyRows(i), MyRows(i).Length - 1)
            data = serializer.Deserialize(Of Dictionary(Of Object, Object))(MyRows(i))
            da_Datum = (Date.Parse(data("startsAt").ToString))
            ' The total price is multiplied by 100, so 0.2845 becomes 28.45, stored with unit
            ' ct/kwh.
            da_price = CDbl(data("total")) * 100
            ' Slot index is day of year times 24 plus hour: February 1 at 13:00 is 32 * 24 + 13 =
            ' 781. A later entry for the same hour overwrites the earlier one.
            da_Plandate = (da_Datum.DayOfYear * 24 + Hour(da_Datum))
            EPEX(da_Plandate).start_timestamp = da_Datum
            EPEX(da_Plandate).end_timestamp = da_Datum.AddHours(1)
            EPEX(da_Plandate).marketprice = da_price
            EPEX(da_Plandate).unit = "ct/kwh"
        Next
        ' Ranking and saving run once, after all entries are stored.
        BerechneEPEXRanking()
        SpeichereEPEX()
    End Sub
    Public Sub BGW_BOPVAPP_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGW_BOPVAPP.DoWork

        ' BOPVAPPDATA stays empty while UploadAppData runs and then holds its return value.
        BOPVAPPDATA = ""
        BOPVAPPDATA = UploadAppData()
    End Sub

    ''' <summary>
    ''' Short click sound of the touch buttons. The beep runs on BGW_Beep, because Beep blocks for
    ''' its duration; a touch while it still sounds stays silent.
    ''' </summary>
    Public Sub TouchBeep()
        ' With NOBEEP set, the worker is never started.
        If My.Settings.NOBEEP Then Exit Sub
        If BGW_Beep.IsBusy = False Then BGW_Beep.RunWorkerAsync()
    End Sub

    Public Sub BGW_Beep_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGW_Beep.DoWork
        Beep(2000, 30)
    End Sub

    ''' <summary>
    ''' Shows a message in FRM_Message. NichtModal = True shows it without waiting; the caller
    ''' then closes it itself (Warte, FRM_Message.Close). False waits until the button is pressed.
    ''' </summary>
    Public Sub MsgboxOwn(Text As String, Titel As String, ButtonText As String, Bild As Image, NichtModal As Boolean)
        ' A message still shown non-modally is closed first, because ShowDialog on a form that is
        ' already visible throws InvalidOperationException.
        If FRM_Message.Visible Then FRM_Message.Close()
        FRM_Message.Label_Title.Text = Titel
        FRM_Message.Label_Message.Text = Text
        FRM_Message.ButtonOK.Text = ButtonText
        FRM_Message.PictureBox_Icon.Image = Bild
        If NichtModal Then
            FRM_Message.Show()
            ' DoEvents lets the non-modal form paint before the caller goes on with work that may
            ' block the UI thread.
            Application.DoEvents()
        Else
            FRM_Message.ShowDialog()
        End If
    End Sub

End Module
