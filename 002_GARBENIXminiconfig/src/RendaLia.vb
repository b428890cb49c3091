Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Security.Cryptography

''' <summary>
''' mini.config functions (AES encryption/decryption, etc.)
''' </summary>
''' <remarks></remarks>
Public Class RendaLia
    ''' <summary>
    ''' Encrypt a string
    ''' </summary>
    ''' <param name="sOriginal">Original string</param>
    ''' <param name="sPassword">Password for the encryption</param>
    ''' <returns>Encrypted string</returns>
    ''' <remarks></remarks>
    Public Shared Function BOEncrypt(ByVal sOriginal As String, ByVal sPassword As String) As String
        Try
            If sPassword = "" Or sOriginal = "" Then Return ""

            Dim symKey As RijndaelManaged = New RijndaelManaged()
            Dim objMD5 As MD5CryptoServiceProvider = New MD5CryptoServiceProvider
            Dim sNew As String
            Dim arrKey(31) As Byte
            Dim arrTmp As Byte()

            arrTmp = objMD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(sPassword))
            System.Array.Copy(arrTmp, 0, arrKey, 0, 16)
            System.Array.Copy(arrTmp, 0, arrKey, 15, 16)
            symKey.Key = arrKey
            symKey.Mode = CipherMode.ECB
            Dim encryptor As ICryptoTransform = symKey.CreateEncryptor()
            Dim byteEncrypted() As Byte
            byteEncrypted = Encoding.UTF8.GetBytes(sOriginal)
            sNew = Convert.ToBase64String(encryptor.TransformFinalBlock(byteEncrypted, 0, byteEncrypted.Length))
            Return sNew
        Catch ex As Exception
            Return "ERROR"
        End Try
    End Function
    ''' <summary>
    ''' Decrypt a string
    ''' </summary>
    ''' <param name="sOriginal">Encrypted string</param>
    ''' <param name="sPassword">Password used for the encryption</param>
    ''' <returns>Decrypted string</returns>
    ''' <remarks></remarks>
    Public Shared Function BODecrypt(ByVal sOriginal As String, ByVal sPassword As String) As String
        Try
            If sPassword = "" Or sOriginal = "" Then Return ""

            Dim symKey As RijndaelManaged = New RijndaelManaged()
            Dim objMD5 As MD5CryptoServiceProvider = New MD5CryptoServiceProvider
            Dim sNew As String
            Dim arrKey(31) As Byte
            Dim arrTmp As Byte()
            Dim byteDecrypted() As Byte

            arrTmp = objMD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(sPassword))
            System.Array.Copy(arrTmp, 0, arrKey, 0, 16)
            System.Array.Copy(arrTmp, 0, arrKey, 15, 16)
            symKey.Key = arrKey
            symKey.Mode = CipherMode.ECB
            Dim decryptor As ICryptoTransform = symKey.CreateDecryptor()
            byteDecrypted = Convert.FromBase64String(sOriginal)
            sNew = Encoding.UTF8.GetString(decryptor.TransformFinalBlock(byteDecrypted, 0, byteDecrypted.Length))

            Return sNew
        Catch ex As Exception
            Return "ERROR"
        End Try
    End Function
    ''' <summary>
    ''' Control a Daikin air-conditioner via it's wifi-module/API
    ''' </summary>
    ''' <param name="dIP">IPv4-address to control</param>
    ''' <param name="dPower">New powerdevice state (0 = off, 1 = on)</param>
    ''' <param name="dOperatingMode">New operating state (0 - Auto / 1 - Dehumidifier / 2 - Cooling / 3 - Heating, default = 0)</param>
    ''' <param name="dSwingmode">New swing-mode (1 - Swing sides / 0 - Do not swing sides, default = 0)</param>
    ''' <param name="dFanspeed">New fanspeed (0 - Auto / 1 - Silence / 2 - Level 1 / 3 - Level 2)</param>
    ''' <param name="dTemperature">New target temperature in °C (min. allowed is 18 °C, default = 22 °C)</param>
    ''' <returns>Empty = OK, else = Error</returns>
    ''' <remarks></remarks>
    Public Shared Function BODaikinSet(ByVal dIP As String, ByVal dPower As Integer, Optional ByVal dOperatingMode As Integer = 0, Optional ByVal dSwingmode As Integer = 0, Optional ByVal dFanspeed As Integer = 1, Optional ByVal dTemperature As Integer = 22) As String
        '- set_control_info?pow=1&mode=2&stemp=18.0&shum=0&rtemp=24&dt1=24&dt2=24&dt3=24&dt4=24&dt5=24&dt7=24&dh1=0&dh2=50&dh3=0&dh4=0&dh5=0&dh7=0&dhh=50&b_mode=2&b_stemp=24&b_shum=0&alert=255&f_rate=A&f_dir=0&b_f_rate=A&b_f_dir=0

        Try
            Dim sENDPoint As String = "http://#dIP#/aircon/set_control_info?pow=#dPower#&mode=#dOperatingMode#&stemp=#dTemperature#&shum=0&f_rate=#dFanspeed#&f_dir=#dSwingmode#"
            Dim sFanspeed As String
            'Control command
            sENDPoint = sENDPoint.Replace("#dIP#", dIP)
            sENDPoint = sENDPoint.Replace("#dPower#", dPower.ToString)
            sENDPoint = sENDPoint.Replace("#dOperatingMode#", dOperatingMode.ToString)
            sENDPoint = sENDPoint.Replace("#dTemperature#", dTemperature.ToString)
            sENDPoint = sENDPoint.Replace("#dSwingmode#", dSwingmode.ToString)
            'Fanspeed special case transform
            Select Case dFanspeed
                Case 1
                    sFanspeed = "A"
                Case 2
                    sFanspeed = "B"
                Case Else
                    sFanspeed = dFanspeed.ToString
            End Select
            sENDPoint = sENDPoint.Replace("#dFanspeed#", sFanspeed)
            'Execute control command
            Dim hCall As System.Net.HttpWebRequest = System.Net.WebRequest.Create(sENDPoint)
            Dim hResponse As System.Net.HttpWebResponse = hCall.GetResponse
            Dim streamResponse As Stream = hResponse.GetResponseStream()
            Dim streamRead As New StreamReader(streamResponse)
            Dim sRefreshResult As String = streamRead.ReadToEnd
            'Break up connection
            streamRead.Close()
            streamResponse.Close()
            streamRead.Dispose()
            streamResponse.Dispose()
            'OK
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Daikin get sensors (room temp, outdoor temp, ...)
    ''' </summary>
    ''' <param name="dIP">IPv4 to contact</param>
    ''' <param name="dRoomTemp">Readout: Room temperature in °C</param>
    ''' <param name="dOutTemp">Readout: Outdoor temperature in °C</param>
    ''' <returns>Empty if OK, else error message</returns>
    ''' <remarks></remarks>
    Public Shared Function BODaikinGetSensors(ByVal dIP As String, ByRef dRoomTemp As Integer, ByRef dOutTemp As Integer) As String
        Try
            'Prepare 
            Dim sENDPoint As String = "http://#dIP#/aircon/get_sensor_info"
            sENDPoint = sENDPoint.Replace("#dIP#", dIP)
            'Execute call: Control
            Dim hCall As System.Net.HttpWebRequest = System.Net.WebRequest.Create(sENDPoint)
            hCall.Timeout = 3000
            hCall.ReadWriteTimeout = 3000
            Dim hResponse As System.Net.HttpWebResponse = hCall.GetResponse
            Dim streamResponse As Stream = hResponse.GetResponseStream()
            Dim streamRead As New StreamReader(streamResponse)
            Dim sControlString As String = streamRead.ReadToEnd
            'Break up connection
            streamRead.Close()
            streamResponse.Close()
            streamRead.Dispose()
            streamResponse.Dispose()
            'Read out parameters
            Dim aParameters() As String = sControlString.Split(Convert.ToChar(","))
            For i As Integer = 0 To aParameters.Count - 1
                If aParameters(i).Contains("htemp=") Then dRoomTemp = CInt(Double.Parse(aParameters(i).Replace("htemp=", ""), System.Globalization.CultureInfo.InvariantCulture))
                If aParameters(i).Contains("otemp=") Then dOutTemp = CInt(Double.Parse(aParameters(i).Replace("otemp=", ""), System.Globalization.CultureInfo.InvariantCulture))
            Next
            'OK
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Daikin get settings
    ''' </summary>
    ''' <param name="dIP">IPv4 to contact</param>
    ''' <param name="dPower">Readout: Power device state (0 = off, 1 = on)</param>
    '''<param name="dOperatingMode">Readout: Operating state (0 - Auto / 1 - Dehumidifier / 2 - Cooling / 3 - Heating)</param>
    ''' <param name="dSwingmode">Readout: Swing-mode (1 - Swing sides / 0 - Do not swing sides)</param>
    ''' <param name="dFanspeed">Readout: Fanspeed (0 - Auto / 1 - Silence / 2 - Level 1 / 3 - Level 2)</param>
    ''' <param name="dTemperature">Readout: Target tempeature in °C</param>
    ''' <returns>Empty if OK, else error message</returns>
    ''' <remarks></remarks>
    Public Shared Function BODaikinGet(ByVal dIP As String, ByRef dPower As Integer, ByRef dOperatingMode As Integer, ByRef dSwingmode As Integer, ByRef dFanspeed As Integer, ByRef dTemperature As Integer) As String
        '- get_control_info > ret=ok,pow=1,mode=2,adv=0,stemp=22.0,shum=0,dt1=26.0,dt2=M,dt3=24.0,dt4=30.0,dt5=26.0,dt7=24.0,dh1=-,dh2=-,dh3=-,dh4=-,dh5=-,dh7=-,dhh=-,b_mode=2,b_stemp=22.0,b_shum=0,alert=255,f_rate=A,f_dir=0,b_f_rate=A,b_f_dir=0,dfr1=A,dfr2=B,dfr3=A,dfr4=A,dfr5=A,dfr7=A,dfrh=B,dfd1=0,dfd2=0,dfd3=0,dfd4=0,dfd5=0,dfd7=0,dfdh=0

        Try
            Dim sFanspeed As String
            'Prepare
            Dim sENDPoint As String = "http://#dIP#/aircon/get_control_info"
            sENDPoint = sENDPoint.Replace("#dIP#", dIP)
            'Execute call: Control
            Dim hCall As System.Net.HttpWebRequest = System.Net.WebRequest.Create(sENDPoint)
            Dim hResponse As System.Net.HttpWebResponse = hCall.GetResponse
            Dim streamResponse As Stream = hResponse.GetResponseStream()
            Dim streamRead As New StreamReader(streamResponse)
            Dim sControlString As String = streamRead.ReadToEnd
            'Break up connection
            streamRead.Close()
            streamResponse.Close()
            streamRead.Dispose()
            streamResponse.Dispose()
            'Read out parameters
            Dim aParameters() As String = sControlString.Split(Convert.ToChar(","))
            For i As Integer = 0 To aParameters.Count - 1
                If aParameters(i).Contains("pow=") Then dPower = Replace(aParameters(i).Replace("pow=", ""), ".", ",")
                If aParameters(i).Contains("mode=") And Not aParameters(i).Contains("b_mode=") Then dOperatingMode = Replace(aParameters(i).Replace("mode=", ""), ".", ",")
                If aParameters(i).Contains("f_dir=") And Not aParameters(i).Contains("b_f_dir=") Then dSwingmode = Replace(aParameters(i).Replace("f_dir=", ""), ".", ",")
                If aParameters(i).Contains("stemp=") And Not aParameters(i).Contains("b_stemp=") And Not aParameters(i).Contains("--") Then dTemperature = CInt(Double.Parse(aParameters(i).Replace("stemp=", ""), System.Globalization.CultureInfo.InvariantCulture))
                If aParameters(i).Contains("f_rate=") And Not aParameters(i).Contains("b_f_rate=") Then
                    'Low end fanspeed needs to be transformed (A => 1, B => 2, ...)
                    sFanspeed = aParameters(i).Replace("f_rate=", "")
                    Select Case sFanspeed.ToUpper
                        Case "A"
                            dFanspeed = 1
                        Case "B"
                            dFanspeed = 2
                        Case Else
                            dFanspeed = sFanspeed
                    End Select
                End If
            Next
            'OK
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Download a text-file (TXT) to a string
    ''' </summary>
    ''' <param name="sRemoteURL">URL</param>
    ''' <returns>Content as string, may return with strings 'ERROR' (=has to be ERROR exackt as return string!) or - if STRING.CONTAINS() - with any other error message</returns>
    ''' <remarks></remarks>
    Public Shared Function BODownloadText(ByVal sRemoteURL As String) As String
        Try
            'Delete temporary output file
            Dim sTempTXT As String = "BOTemp"
            If File.Exists(sTempTXT) Then File.Delete(sTempTXT)
            'Initialize new WEBclient, make new file
            Dim hReturn As WebClient = New WebClient
            hReturn.DownloadFile(New System.Uri(sRemoteURL), sTempTXT)
            'Load from output file
            Dim sContent As String
            If File.Exists(sTempTXT) Then
                sContent = File.ReadAllText(sTempTXT)
            Else
                Return "ERROR"
            End If
            'Return
            Return sContent
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Run a GET REST call and return JSON as string. Can return an error ("500") or any other error as that response is specific to my HA/mini.IO event handlers
    ''' </summary>
    ''' <param name="sRemoteURL">URL</param>
    ''' <param name="iTimeout">Timeout in milliseconds</param>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Shared Function BODownloadGETJSON(ByVal sRemoteURL As String, Optional ByVal iTimeout As Integer = 4000) As String
        '- Configure security protocol to TLS1.2 for latest security standards
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
        '- Needs to be big buts split, so I made it 1k (What values do you remember from 1999?) differently
        Try
            '- Call HTR and get response
            Dim hCall As System.Net.HttpWebRequest = System.Net.WebRequest.Create(sRemoteURL)
            hCall.Timeout = iTimeout
            hCall.ReadWriteTimeout = iTimeout
            Using hResponse As System.Net.WebResponse = hCall.GetResponse()
                Using hStream As Stream = hResponse.GetResponseStream
                    Dim aBytes As [Byte]() : ReDim aBytes(1000)
                    Dim sTemp As List(Of Byte) = New List(Of Byte)
                    Dim iLength As Integer = hStream.Read(aBytes, 0, aBytes.Length)
                    '- Go through bytes
                    Do While iLength <> 0
                        For i As Integer = 0 To iLength - 1
                            sTemp.Add(aBytes(i))
                        Next
                        iLength = hStream.Read(aBytes, 0, aBytes.Length)
                    Loop
                    '- Cut the IP-stuff, close and clean-up
                    hResponse.Close() : hStream.Close()
                    Dim sResult As String = System.Text.Encoding.UTF8.GetString(sTemp.ToArray())
                    Return sResult
                End Using
            End Using
        Catch ex As Exception
            If ex.Message.Contains("500") Then
                Return "500"
            Else
                Return "ERROR: " & ex.Message
            End If
        End Try
    End Function
    ''' <summary>
    ''' Tiny helper: Remove illegal or infrequent characters ("special cases") in filenames (""), mostly for use with Windows & Linux, and other MSDOS files
    ''' </summary>
    ''' <param name="sFilename">Filename to clean</param>
    ''' <returns>Filename or error message (Exception.Message)</returns>
    ''' <remarks></remarks>
    Public Shared Function BOCleanFilename(ByVal sFilename As String) As String
        Try
            Return Regex.Replace(sFilename, "[\\/:?*^""<>|#]", "")
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

End Class
